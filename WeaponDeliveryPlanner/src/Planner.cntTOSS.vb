' Provides a user control where a toss attack profile is set with trackbars, shown in labels and
' stored in fields shared with the rest of the class, then recalculated and redrawn. On load,
' Setup reads the TOSS section of Setup.ini, or falls back to built-in defaults. It range-checks
' each value into its trackbar and calls the matching Change method, the same method the
' trackbar's Scroll handler uses. Each Change method ends with ProgramFlow, which returns at once
' until blnLoadedFlag is set, so during Setup the full chain runs only after loading finishes.
' ProgramFlow runs the speed, radius, pull-up, range, point, coordinate, label and offset steps in
' a fixed order and draws last.
Option Strict On

Imports Microsoft.VisualBasic 'to allow to all Constants from Strings

Partial Public Class cntTOSS
    Inherits System.Windows.Forms.UserControl

#Region "Variables"
    'Init class for physical constants
    Dim C As New clsPhyconst
    ''' <summary>
    ''' Receives the main form's origin, campaign size, terrain flag and projection metadata through
    ''' SetCoordData, and holds them only as of the last call.
    ''' </summary>
    Dim objC As New clsCoordinates

    'program path
    Dim ProgramPath As String = My.Application.Info.DirectoryPath

    'Input limits

    'input data

    'zoom 
    Private intZoomFactor As Integer = 40000 'image scaling

    'LAT
    Private dblMAP(2), dblAOD(2), dblApex(2) As Double 'Coordinates of LAT Maximum afterburner position, Abort dive and Apex
    ''' <summary>
    ''' VB array bounds are inclusive, so each of these arrays has the three indices 0 to 2.
    ''' </summary>
    Private strTGT_NE(2), strIP_NE(2) As String 'N/E data for target, Deparure from Target to Ingress positions

    ''' <summary>
    ''' Public and starts as "None", so other code can read it before any profile has been
    ''' requested.
    ''' </summary>
    Public strDTC As String = "None" 'program name for requested profile..could be used in text file for saving of loaded DTC

    'Selected option panel

    Private blnGotTGT As Boolean = False

    ''' <summary>
    ''' Toggled together with the btnPPTnr caption in ShowPPTnr; Draw reads it on the next redraw.
    ''' </summary>
    Private blnShowPPTnr As Boolean = False 'show ppt numbers

    ''' <summary>
    ''' True after a left click and False after a right click on one of the three selection panels;
    ''' other mouse buttons leave it unchanged.
    ''' </summary>
    Private blnMouseClick As Boolean = True 'mouse click left or right

    'controls

#End Region

#Region "Startup of TOSS"
    'Constructor
    Public Sub New()
        ' Aufruf des Designer-Codes        
        InitializeComponent()
        'Smooth drawing - to prevent flickering
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Together with AllPaintingInWmPaint, all painting happens during WM_PAINT into an
        ' off-screen buffer, which avoids the flicker of separate background and foreground
        ' passes.
        SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

    'This will initiate the control with defaults
    Private Sub cntTOSS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' In debug mode this message box and the one at the end bracket the whole load.
        If fclsMain.blnDebug = True Then MessageBox.Show("Start TOSS")

        ' Advances the splash progress bar by 10 and caps it at Maximum minus 10, so the second
        ' +10 at the end of load can reach Maximum but never pass it. With Maximum 100 and Value
        ' 95: 105 is capped to 90, and then 90 + 10 = 100.
        Dim tmpValue As Integer = fclsStartPicture.pgbProgress.Value + 10
        If tmpValue > (fclsStartPicture.pgbProgress.Maximum - 10) Then
            tmpValue = fclsStartPicture.pgbProgress.Maximum - 10
        End If
        fclsStartPicture.pgbProgress.Value = tmpValue

        ' Uses en-US with "." as decimal separator for this thread, so IsNumeric, CDbl and CStr
        ' read and write INI numbers such as "3.5" the same way on every machine. This also
        ' affects all later code running on this thread.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = "."

        ' While this is False, every ProgramFlow call made by the Change methods inside Setup
        ' returns early. This stops partial recalculation with half-initialised values.
        blnLoadedFlag = False

        pnlSelections.Visible = False

        'Moving Axis
        blnLAT = True
        ' Setup may still override blnLAT from the INI; blnMAT is set only here.
        blnMAT = False

        ' Must run while blnLoadedFlag is False. Setting the flag first would make each Change
        ' call in Setup run the full ProgramFlow chain.
        Setup() 'will setup the control defaults

        blnLoadedFlag = True

        ' The first complete calculation and draw, now that every slider value is in place. It
        ' still returns without work if the control is not visible.
        ProgramFlow(False)

        ' Setting Value in code does not raise the trackbar's Scroll event, so ZoomLevel is called
        ' directly to apply the zoom.
        trbZoom.Value = 30
        ZoomLevel()

        ' Second half of the progress step; the cap above keeps this from exceeding Maximum.
        fclsStartPicture.pgbProgress.Value += 10

        If fclsMain.blnDebug = True Then MessageBox.Show("End TOSS")

    End Sub

    'control initialization
    Private Sub Setup()
        'Check if file exists in the current directory
        Dim strFile As String = ProgramPath & "\Setup.ini"

        ' Every setting is kept as text from either source, so INI values and defaults go through
        ' the same parsing below.
        Dim ConfigReturn_Ref, ConfigReturn_Delivery, ConfigReturn_LAT As String
        Dim ConfigReturn_IngrSpd, ConfigReturn_IngrHeight, ConfigReturn_PullingG As String
        Dim ConfigReturn_Dive, ConfigReturn_Turn, ConfigReturn_OA2ToPup, ConfigReturn_RelAngle As String
        Dim ConfigReturn_RelSpd, ConfigReturn_RelHeight, ConfigReturn_OA1ToPup, ConfigReturn_OAHeading As String

        ' When the file is missing, the user is told and the hard-coded defaults are used instead;
        ' the load does not stop.
        If IO.File.Exists(strFile) Then
            Dim objInit As New clsIni

            ConfigReturn_Ref = objInit.INIRead(strFile, "TOSS", "Ref")
            ConfigReturn_Delivery = objInit.INIRead(strFile, "TOSS", "Delivery")
            ConfigReturn_LAT = objInit.INIRead(strFile, "TOSS", "LAT")
            ConfigReturn_Dive = objInit.INIRead(strFile, "TOSS", "DiveAngle")
            ConfigReturn_IngrSpd = objInit.INIRead(strFile, "TOSS", "IngressCAS")
            ConfigReturn_IngrHeight = objInit.INIRead(strFile, "TOSS", "IngressHeight")
            ConfigReturn_PullingG = objInit.INIRead(strFile, "TOSS", "PullingGs")
            ConfigReturn_Turn = objInit.INIRead(strFile, "TOSS", "Turn")
            ConfigReturn_OA2ToPup = objInit.INIRead(strFile, "TOSS", "OA2toPUP")
            ConfigReturn_RelAngle = objInit.INIRead(strFile, "TOSS", "ReleaseAngle")
            ConfigReturn_RelSpd = objInit.INIRead(strFile, "TOSS", "ReleaseCAS")
            ConfigReturn_RelHeight = objInit.INIRead(strFile, "TOSS", "ReleaseHeight")
            ConfigReturn_OA1ToPup = objInit.INIRead(strFile, "TOSS", "AngleOff")
            ConfigReturn_OAHeading = objInit.INIRead(strFile, "TOSS", "AttackHdg")
            strWaypoint = objInit.INIRead(strFile, "TOSS", "Waypoint")
            ' strWaypoint gets its fallback pair of 4 and 3 further down when this returns an
            ' empty string.
            strIPpoint = objInit.INIRead(strFile, "TOSS", "Waypoint")
        Else
            MsgBox("File does not exists: " & strFile, MsgBoxStyle.Critical)

            ' These defaults take the same path as INI values, so the parsing and range checks
            ' below still apply.
            ConfigReturn_Ref = CStr(False)
            ' CStr(False) gives "False", which the CBool call below turns back into False.
            ConfigReturn_Delivery = CStr(False)
            ConfigReturn_LAT = CStr(True)
            ConfigReturn_IngrSpd = "500"
            ConfigReturn_IngrHeight = "300"
            ConfigReturn_PullingG = "3"
            ConfigReturn_Turn = "Right"
            ConfigReturn_OA2ToPup = "3"
            ConfigReturn_RelAngle = "30"
            ConfigReturn_RelSpd = "450"
            ConfigReturn_RelHeight = "3000"
            ConfigReturn_OA1ToPup = "0"
            ConfigReturn_OAHeading = "0"

            strWaypoint = "4"
            strIPpoint = "3"
        End If

        'Start here with the searching for the value, if it failes than a default will be set
        If ConfigReturn_Ref <> "" Then
            ' When the entry is empty the whole block is skipped, and blnRef keeps the value it
            ' already had.
            Try
                ' A value that will not parse gives False.
                blnRef = CBool(ConfigReturn_Ref)
            Catch ex As Exception
                blnRef = False
            End Try
        End If

        If ConfigReturn_Delivery <> "" Then
            Try
                blnDelivery = CBool(ConfigReturn_Delivery)
            Catch ex As Exception
                blnDelivery = False
            End Try
        End If

        ' An empty entry leaves blnLAT at the True set in the Load handler.
        If ConfigReturn_LAT <> "" Then
            Try
                blnLAT = CBool(ConfigReturn_LAT)
            Catch ex As Exception
                blnLAT = False
            End Try
        End If

        'add dive angle
        intDiveAngleDeg = 0

        'intIngressCAS
        If IsNumeric(ConfigReturn_IngrSpd) Then
            ' Ingress speed is stored on the trackbar in tens. "500" gives 50 when that lies
            ' within Minimum..Maximum; otherwise the midpoint of the range is used. For a range of
            ' 20 to 70 the midpoint is (70 − 20) / 2 + 20 = 45.
            If (CDbl(ConfigReturn_IngrSpd) / 10 >= trbIngrSpd.Minimum And CDbl(ConfigReturn_IngrSpd) / 10 <= trbIngrSpd.Maximum) Then
                ' CInt rounds half to even, so "505" gives 50.5, which becomes 50.
                trbIngrSpd.Value = CInt(CDbl(ConfigReturn_IngrSpd) / 10)
            Else
                trbIngrSpd.Value = CInt((trbIngrSpd.Maximum - trbIngrSpd.Minimum) / 2 + trbIngrSpd.Minimum)
            End If
        Else
            trbIngrSpd.Value = CInt((trbIngrSpd.Maximum - trbIngrSpd.Minimum) / 2 + trbIngrSpd.Minimum)
        End If
        ' Copies the slider into the label and intIngressCAS; its ProgramFlow call returns early
        ' here because loading is not finished.
        ChangeIngressSpeed()

        'intIngressHeight
        TrackBarIngrHeight()
        ' TrackBarIngrHeight runs before this check, so the Minimum and Maximum tested here are
        ' the ones in force after it. Height is stored in hundreds: "300" gives 3.
        If IsNumeric(ConfigReturn_IngrHeight) Then
            If (CDbl(ConfigReturn_IngrHeight) / 100 >= trbIngrHeight.Minimum And CDbl(ConfigReturn_IngrHeight) / 100 <= trbIngrHeight.Maximum) Then
                trbIngrHeight.Value = CInt(CDbl(ConfigReturn_IngrHeight) / 100)
            Else
                trbIngrHeight.Value = CInt((trbIngrHeight.Maximum - trbIngrHeight.Minimum) / 2 + trbIngrHeight.Minimum)
            End If
        Else
            trbIngrHeight.Value = CInt((trbIngrHeight.Maximum - trbIngrHeight.Minimum) / 2 + trbIngrHeight.Minimum)
        End If
        ChangeIngressHeight()

        'PullingG
        If IsNumeric(ConfigReturn_PullingG) Then
            ' The G value is compared as read; CInt of the text rounds half to even, so "3.5"
            ' becomes 4.
            If (CDbl(ConfigReturn_PullingG) >= trbG.Minimum And CDbl(ConfigReturn_PullingG) <= trbG.Maximum) Then
                trbG.Value = CInt(ConfigReturn_PullingG)
            Else
                ' Each fallback value assigned to a trackbar in Setup must lie within that
                ' trackbar's range, or setting Value throws ArgumentOutOfRangeException.
                trbG.Value = 3
            End If
        Else
            trbG.Value = 3
        End If
        ChangePullingG()

        'turn
        If ConfigReturn_Turn = "Right" Then
            ' Only the exact, case-sensitive text "Right" selects 1; "right", an empty string or
            ' anything else gives 0, which ChangeTurn treats as Left.
            trbTurn.Value = 1
        Else
            trbTurn.Value = 0
        End If
        ChangeTurn()

        'OA2ToPup
        If IsNumeric(ConfigReturn_OA2ToPup) Then
            ' The value is in nautical miles; ChangeOa2ToPup converts it to feet.
            If (CDbl(ConfigReturn_OA2ToPup) >= trbOa2ToPup.Minimum And CDbl(ConfigReturn_OA2ToPup) <= trbOa2ToPup.Maximum) Then
                trbOa2ToPup.Value = CInt(ConfigReturn_OA2ToPup)
            Else
                trbOa2ToPup.Value = 3
            End If
        Else
            trbOa2ToPup.Value = 3
        End If
        ChangeOa2ToPup()

        'ReleaseAngle
        If IsNumeric(ConfigReturn_RelAngle) Then
            If (CDbl(ConfigReturn_RelAngle) >= trbReleaseAngle.Minimum And CDbl(ConfigReturn_RelAngle) <= trbReleaseAngle.Maximum) Then
                trbReleaseAngle.Value = CInt(ConfigReturn_RelAngle)
            Else
                trbReleaseAngle.Value = 0
            End If
        Else
            trbReleaseAngle.Value = 0
        End If
        ChangeRelAngle()

        'ReleaseSpd
        If IsNumeric(ConfigReturn_RelSpd) Then
            ' Release speed is in tens like ingress speed; the fallback of 50 stands for 500.
            If (CDbl(ConfigReturn_RelSpd) / 10 >= trbReleaseSpd.Minimum And CDbl(ConfigReturn_RelSpd) / 10 <= trbReleaseSpd.Maximum) Then
                trbReleaseSpd.Value = CInt(CDbl(ConfigReturn_RelSpd) / 10)
            Else
                trbReleaseSpd.Value = 50
            End If
        Else
            trbReleaseSpd.Value = 50
        End If
        ChangeRelSpd()

        'Release height
        TrackBarReleaseHeight()
        ' TrackBarReleaseHeight runs first, so this check uses the range in force after it. Height
        ' is in hundreds, and the fallback of 20 stands for 2000.
        If IsNumeric(ConfigReturn_RelHeight) Then
            If (CDbl(ConfigReturn_RelHeight) / 100 >= trbReleaseHeight.Minimum And CDbl(ConfigReturn_RelHeight) / 100 <= trbReleaseHeight.Maximum) Then
                trbReleaseHeight.Value = CInt(CDbl(ConfigReturn_RelHeight) / 100)
            Else
                trbReleaseHeight.Value = 20
            End If
        Else
            trbReleaseHeight.Value = 20
        End If
        ChangeRelHeight()

        'OA1ToPup
        If IsNumeric(ConfigReturn_OA1ToPup) Then
            If (CDbl(ConfigReturn_OA1ToPup) >= trbAngleOff.Minimum And CDbl(ConfigReturn_OA1ToPup) <= trbAngleOff.Maximum) Then
                trbAngleOff.Value = CInt(ConfigReturn_OA1ToPup)
            Else
                trbAngleOff.Value = 0
            End If
        Else
            trbAngleOff.Value = 0
        End If
        ChangeAngleOff()

        'OAHeading
        If IsNumeric(ConfigReturn_OAHeading) Then
            ' Heading is taken as whole degrees; the label clicks offer 0 through 360.
            If (CDbl(ConfigReturn_OAHeading) >= trbHeading.Minimum And CDbl(ConfigReturn_OAHeading) <= trbHeading.Maximum) Then
                trbHeading.Value = CInt(ConfigReturn_OAHeading)
            Else
                trbHeading.Value = 0
            End If
        Else
            trbHeading.Value = 0
        End If
        ChangeHeading()

        ' These three run directly rather than through ProgramFlow. The ProgramFlow calls made
        ' above were all blocked by blnLoadedFlag.
        GetTAS()
        GetTurnRadius()
        PullUp()

        ' Applies the panel selection and the blnRef and blnDelivery states parsed above to the
        ' display.
        Selections()
        Ref()
        Delivery()

        ' When strWaypoint is empty, the pair falls back to steerpoint 4 with IP 3.
        If strWaypoint = "" Then
            strWaypoint = CStr(4)
            strIPpoint = CStr(3)
        End If

        ' CDec throws on text that is not numeric, and a value outside numWaypoint's range throws
        ' ArgumentOutOfRangeException. A changed value raises ValueChanged, which runs STPTChange.
        numWaypoint.Value = CDec(strWaypoint)
    End Sub

    ''' <summary>
    ''' Copies the main form's current coordinate settings into objC. Later changes on the main form
    ''' reach objC only through another call.
    ''' </summary>
    Public Sub SetCoordData()
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG

        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH

        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain

        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta
    End Sub

    'abgleich label und slider
    Private Sub lbl0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl0.Click
        ' A slider changed in code raises no Scroll event, so each label click calls the Change
        ' method itself to update the label, field and calculation.
        trbAngleOff.Value = 0
        ChangeAngleOff()
    End Sub

    Private Sub lbl30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl30.Click
        trbAngleOff.Value = 30
        ChangeAngleOff()
    End Sub

    Private Sub lbl60_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl60.Click
        trbAngleOff.Value = 60
        ChangeAngleOff()
    End Sub

    Private Sub lbl90_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl90.Click
        trbAngleOff.Value = 90
        ChangeAngleOff()
    End Sub

    Private Sub lblN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblN.Click
        trbHeading.Value = 0
        ChangeHeading()
    End Sub

    Private Sub lblE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblE.Click
        trbHeading.Value = 90
        ChangeHeading()
    End Sub

    Private Sub lblS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblS.Click
        trbHeading.Value = 180
        ChangeHeading()
    End Sub

    Private Sub lblW_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblW.Click
        trbHeading.Value = 270
        ChangeHeading()
    End Sub

    Private Sub lblN360_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblN360.Click
        ' Both N labels produce an attack bearing of 180 in ChangeHeading: 0 − 180 + 360 = 180,
        ' and 360 − 180 = 180.
        trbHeading.Value = 360
        ChangeHeading()
    End Sub

    Private Sub btnPanel_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' BringToFront makes the panel draw above any controls it overlaps.
        pnlSelections.Visible = True
        pnlSelections.BringToFront()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs)
        pnlSelections.Visible = False
    End Sub


    Private Sub btnCamp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCamp.Click
        ' blnCampTE records the choice, True for Camp and False for TE, before CampTE acts on it.
        blnCampTE = True
        CampTE()
    End Sub

    Private Sub btnTE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTE.Click
        blnCampTE = False
        CampTE()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveMap.Click
        Dim SaveP As New SaveFileDialog
        SaveP.Title = "Save TOSS map"
        SaveP.DefaultExt = ".jpg"
        SaveP.Filter = "JPEG|*.jpg"
        SaveP.FileName = "TOSS"
        SaveP.InitialDirectory = ProgramPath & "\SavedMaps"
        If SaveP.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim SaveAsText As String = SaveP.FileName
            ' Writes the displayed image in JPEG format, whatever extension the user typed.
            CType(picSatView.Image, Bitmap).Save(SaveAsText, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If
        ' The dialog is disposed whether or not the user confirmed.
        SaveP.Dispose()
    End Sub

    Private Sub btnSaveDTC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveDTC.Click

        ' strProfile must be set before Profiles() runs, because that call works on the profile
        ' named here.
        fclsMain.cntDTC.strProfile = "TOSS"
        fclsMain.cntDTC.Profiles()

        ' With a mission DTC loaded, the TE is saved for "Both" along with the callsign; otherwise
        ' only the callsign is saved.
        If fclsMain.cntDTC.blnMissionDtcLoaded = True Then
            'Save Callsign and TE
            fclsMain.SaveCallsign_DTC(True)
            fclsMain.SaveTE_DTC("Both")
        Else
            'Save just the Callsign
            fclsMain.SaveCallsign_DTC(True)
        End If
    End Sub

    Private Sub btnPPTnr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPPTnr.Click
        ' Toggles the flag, then redraws with Draw alone. No recalculation is needed just to show
        ' or hide the numbers.
        ShowPPTnr()

        Draw(False)
    End Sub
#End Region

#Region "calculation and checks"

    ''' <summary>
    ''' Scroll fires only on user interaction, and each handler routes to the same Change method
    ''' that Setup uses.
    ''' </summary>
    Private Sub trbIngrSpd_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbIngrSpd.Scroll
        ChangeIngressSpeed()
    End Sub

    Private Sub trbIngrHeight_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbIngrHeight.Scroll
        ChangeIngressHeight()
    End Sub

    Private Sub trbG_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbG.Scroll
        ChangePullingG()
    End Sub

    Private Sub trbTurn_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbTurn.Scroll
        ChangeTurn()
    End Sub

    Private Sub trbOa2ToPup_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbOa2ToPup.Scroll
        ChangeOa2ToPup()
    End Sub

    Private Sub trbRelAngle_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbReleaseAngle.Scroll
        ChangeRelAngle()
    End Sub

    Private Sub trbRelSpd_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbReleaseSpd.Scroll
        ChangeRelSpd()
    End Sub

    Private Sub trbReleaseHeight_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbReleaseHeight.Scroll
        ChangeRelHeight()
    End Sub

    Private Sub trbAngleOff_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbAngleOff.Scroll
        ChangeAngleOff()
    End Sub

    Private Sub trbHeading_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trbHeading.Scroll
        ChangeHeading()
    End Sub

    Private Sub numWaypoint_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles numWaypoint.ValueChanged
        ' Fires for user edits and for the assignment at the end of Setup alike.
        STPTChange()
    End Sub

    Private Sub pnlSelections_Up_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlSelections_Up.MouseClick
        ' Each of the three panels names its own section before Selections() runs with the button
        ' state recorded below.
        strSelections = "Selections"

        Select Case e.Button
            Case MouseButtons.Left
                blnMouseClick = True
            Case MouseButtons.Right
                blnMouseClick = False
        End Select

        Selections()
    End Sub

    Private Sub pnlSelections_Middle_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlSelections_Middle.MouseClick
        strSelections = "Profile"

        Select Case e.Button
            Case MouseButtons.Left
                blnMouseClick = True
            Case MouseButtons.Right
                blnMouseClick = False
        End Select

        Selections()
    End Sub

    Private Sub pnlSelections_Down_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlSelections_Down.MouseClick
        strSelections = "DED Data"

        Select Case e.Button
            Case MouseButtons.Left
                blnMouseClick = True
            Case MouseButtons.Right
                blnMouseClick = False
        End Select

        Selections()
    End Sub

    Private Sub pnlRef_Up_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlRef_Up.Click
        ' Three pairs of panels share one rule: each Up panel sets blnRef to False and each Down
        ' panel sets it to True.
        blnRef = False
        Ref()
    End Sub

    Private Sub pnlRef_Down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlRef_Down.Click
        blnRef = True
        Ref()
    End Sub

    Private Sub pnlRefUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlRefUp.Click
        blnRef = False
        Ref()
    End Sub

    Private Sub pnlRefDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlRefDown.Click
        blnRef = True
        Ref()
    End Sub

    Private Sub pnlDED_Ref_Up_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlDED_Ref_Up.Click
        blnRef = False
        Ref()
    End Sub

    Private Sub pnlDED_Ref_Down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlDED_Ref_Down.Click
        blnRef = True
        Ref()
    End Sub

    Private Sub pnlDelivery_Up_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlDelivery_Up.Click
        blnDelivery = False
        Delivery()
    End Sub

    Private Sub pnlDelivery_Down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pnlDelivery_Down.Click
        blnDelivery = True
        Delivery()
    End Sub

    Public Sub ChangeIngressSpeed()
        ' Label and field come from the same product, so slider 45 shows and stores 450.
        lblIngrCasVal.Text = CStr(trbIngrSpd.Value * 10)
        intIngressCAS = trbIngrSpd.Value * 10

        ProgramFlow(False)
    End Sub

    Public Sub ChangeIngressHeight()
        lblIngrHeightVal.Text = CStr(trbIngrHeight.Value * 100)
        intIngressHeight = trbIngrHeight.Value * 100

        ' The pull-up elevation field follows the ingress height on every change.
        intVRPPUPelv = intIngressHeight

        ProgramFlow(False)
    End Sub

    Public Sub ChangePullingG()
        lblGVal.Text = CStr(trbG.Value)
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
        ' ApproachHed runs before ProgramFlow, so whatever it updates is in place for the
        ' recalculation.
        strTurn = strTurnDirection

        ApproachHed()

        ProgramFlow(False)
    End Sub

    Public Sub ChangeOa2ToPup()
        lblOa2ToPupVal.Text = CStr(trbOa2ToPup.Value)
        intOA2toVRPPUPnm = trbOa2ToPup.Value

        ' Converts with C.NM_TO_FT; CInt rounds the result to whole feet.
        intOA2toVRPPUPfeet = CInt(intOA2toVRPPUPnm * C.NM_TO_FT)

        ProgramFlow(False)
    End Sub

    Public Sub ChangeRelAngle()
        lblRelAngleVal.Text = CStr(trbReleaseAngle.Value)
        intReleaseAngleDeg = trbReleaseAngle.Value
        ' Degrees are converted to radians with C.DTR, and both forms are kept for later steps.
        dblReleaseAngleRad = intReleaseAngleDeg * C.DTR

        ProgramFlow(False)
    End Sub

    Public Sub ChangeRelSpd()
        lblRelCasVal.Text = CStr(trbReleaseSpd.Value * 10)
        intReleaseCAS = trbReleaseSpd.Value * 10

        ProgramFlow(False)
    End Sub

    Public Sub ChangeRelHeight()
        lblReleaseHeightVal.Text = CStr(trbReleaseHeight.Value * 100)
        intReleaseHeight = trbReleaseHeight.Value * 100

        ProgramFlow(False)
    End Sub

    Public Sub ChangeAngleOff()
        lblAngleOff.Text = CStr(trbAngleOff.Value)
        intAngleOff = trbAngleOff.Value

        ApproachHed()

        ProgramFlow(False)
    End Sub

    Public Sub ChangeHeading()
        lblAttackHdgVal.Text = CStr(trbHeading.Value)
        intAttackHeadingDeg = trbHeading.Value

        ' The bearing is the reciprocal of the heading, kept within 0..359 for headings 0..359.
        ' For example, 90 gives −90 + 360 = 270 and 270 gives 90.
        intAttackBearingDeg = intAttackHeadingDeg - 180
        If intAttackBearingDeg < 0 Then intAttackBearingDeg += 360

        ApproachHed()

        ProgramFlow(False)
    End Sub

    'aenderung stpt
    Public Sub STPTChange()
        ' The IP is always one steerpoint below the selected one, so 4 gives "3" and 1 gives "0".
        ' Get_Coords then runs with the new pair.
        strWaypoint = CStr(numWaypoint.Value)
        strIPpoint = CStr(CDbl(strWaypoint) - 1)

        Get_Coords()
    End Sub

    'setzen der systemversion
    Public Sub SetVersion(ByVal Version As Boolean)
        ' With False, the Camp and TE buttons are disposed and taken off the control. The DTC
        ' button is retitled and resized to fill the layout.
        blnVersion = Version

        If blnVersion = False Then
            btnCamp.Dispose()
            btnTE.Dispose()

            btnSaveDTC.Text = "Copy to DataCard"
            btnSaveDTC.Size = New Size(108, 40)
        End If
    End Sub

    Private Sub ShowPPTnr()
        ' The toggle is keyed on the exact caption text, so changing that text elsewhere would
        ' stop it from switching.
        If btnPPTnr.Text = "Show PPT Nr" Then
            btnPPTnr.Text = "Hide PPT Nr"
            blnShowPPTnr = True
        Else
            btnPPTnr.Text = "Show PPT Nr"
            blnShowPPTnr = False
        End If

    End Sub
#End Region

#Region "Program flow"
    Public Sub ProgramFlow(ByVal Force As Boolean)
        ' Force bypasses only the visibility check; the loaded check below always applies.
        If Force = False And Me.Visible = False Then
            Return
        End If

        If blnLoadedFlag = False Then
            Return
        End If

        ' TAS and turn radius come first, from the current ingress values, because the pull-up
        ' step that follows uses them.
        GetTAS()
        GetTurnRadius()
        ' The pull-up arc from this radius, the release-height slider that follows it, and the
        ' release TAS at the height the slider then holds.
        PullUp()
        TrackBarReleaseHeight()
        GetTAS()
        ' Runs after the second GetTAS, so the range uses the release-condition TAS.
        Bombrange()

        Calc_LAT()

        ' OA2 is computed first. VRP and OA1 run only when strTurnDirection is "Left", "Right" or
        ' "None"; any other value skips both.
        OA2()
        If strTurnDirection = "Left" Then
            'only once aviable
            VRP()
            OA1()
        ElseIf strTurnDirection = "Right" Then
            'only once aviable
            VRP()
            OA1()
        ElseIf strTurnDirection = "None" Then
            VRP()
            OA1()
        End If

        ' VIP follows the points above, and CoordFlow then works from all of them.
        VIP()

        CoordFlow()

        ' blnVersion, set through SetVersion, chooses which label filler writes the results.
        If blnVersion = True Then
            'Output in the screen
            FillLabelsBMS() 'BMS version
        Else
            FillLabelsAF() 'Falcon version
        End If

        ' Profile, sight depression and nav offsets come after the labels. Draw comes last so the
        ' picture reflects every updated value.
        ProfileSwitch()
        SightDepression()

        SaveNavOffsets()

        Draw(False)

        ' Forces a full garbage collection after each recalculation, which means on every slider
        ' scroll.
        GC.Collect()
    End Sub
#End Region

End Class
