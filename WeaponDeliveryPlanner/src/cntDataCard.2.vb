' Holds the data card's shared state (flights, packages, airports, steerpoint rows, ordnance,
' weather and kneeboard pages) in arrays that the rest of the class reads and fills, and prepares
' the control when it loads. On load it hides the optional editing controls, copies the map
' projection settings from fclsMain into the coordinate helper, empties the card through its Clear
' and Hide routines, and advances the start-up progress bar. SetCoordData repeats that projection
' copy for later refreshes. SetVersion removes version-specific controls, and TempRenameDatacard
' paints new header text onto the first page's background.
Imports DevIL
Imports BMSUtils

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    Dim L As New F4Utils.CampLib
    Dim P As New clsPhyconst
    Dim objC As New clsCoordinates
    Dim SH As New clsStringHelper
    ''' <summary>
    ''' The upper bound is 500, so the array holds 501 slots, 0 through 500.
    ''' </summary>
    Dim arrBriefing(500) As String

    Dim blnCloseProgram As Boolean = False
    Dim strPart As String = ""
    Public strTask(2) As String
    ''' <summary>
    ''' Declared bounds give 3 rows by 10 columns.
    ''' </summary>
    Public arrApt(2, 9) As Object

    Public tblFlight(5) As Flight
    Public strPackage(4, 6) As Object
    Public tblApt(3) As Airport

    Public Packages(5) As Package
    Public strNames(4) As String

    ''' <summary>
    ''' Each steerpoint row array has 11 slots, 0 through 10.
    ''' </summary>
    Public arrSTPT1(10) As String
    Public arrSTPT2(10) As String
    Public arrSTPT3(10) As String
    Public arrSTPT4(10) As String
    Public arrSTPT5(10) As String
    Public arrSTPT6(10) As String
    Public arrSTPT7(10) As String
    Public arrSTPT8(10) As String
    Public arrSTPT9(10) As String
    Public arrSTPT10(10) As String
    Public arrSTPT11(10) As String
    Public arrSTPT12(10) As String
    Public arrSTPT13(10) As String
    Public arrSTPT14(10) As String
    Public arrSTPT15(10) As String
    Public arrSTPT16(10) As String
    Public arrSTPT17(10) As String
    Public arrSTPT18(10) As String
    Public arrSTPT19(10) As String
    Public arrSTPT20(10) As String
    Public arrSTPT21(10) As String
    Public arrSTPT22(10) As String
    Public arrSTPT23(10) As String
    Public arrSTPT24(10) As String
    ''' <summary>
    ''' Upper bound 24 gives 25 entries.
    ''' </summary>
    Public FlightPlan(24) As F4Structs.Flightplan
    Dim AltnFuel As Integer = 1000
    Public arrOrdLines(100) As String

    Public strOrdnanceNr1(6, 4) As String
    Public strOrdnanceNr2(6, 4) As String
    Public strOrdnanceNr3(6, 4) As String
    Public strOrdnanceNr4(6, 4) As String

    Public strWeather(6) As String
    Public tblWeather(4) As Weather
    Public blnWth As Boolean = False

    ''' <summary>
    ''' Both start at -1, which lies outside any valid array index.
    ''' </summary>
    Dim FirstTanker As Integer = -1
    Dim SecondTanker As Integer = -1
    Dim TaxiTime As Integer = 360000

    Public KneeboardLeft(15) As fclsMain.Kneeboard
    Public KneeboardRight(15) As fclsMain.Kneeboard

    Public Sub New()
        InitializeComponent()
        ' Painting everything in WM_PAINT to a double buffer cuts flicker, and UpdateStyles
        ' applies the changed styles.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.UpdateStyles()
    End Sub

    Private Sub cntDataCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The control stays hidden while many controls and labels change, and it is shown again
        ' only at the end of the load.
        Me.Visible = False

        If fclsMain.blnDebug = True Then MessageBox.Show("Start Datacard")

        ' The first step is capped at Maximum minus 10 so the second step of 10 after loading
        ' cannot push Value past Maximum, which would throw. With Maximum 100 and Value 85, this
        ' step gives 95, which is capped to 90, and the later step reaches 100.
        Dim ProgressValue As Integer = fclsStartPicture.pgbProgress.Value + 10
        If ProgressValue > fclsStartPicture.pgbProgress.Maximum - 10 Then ProgressValue = fclsStartPicture.pgbProgress.Maximum - 10
        fclsStartPicture.pgbProgress.Value = ProgressValue

        cboDepRWY.Visible = False
        cboArrRWY.Visible = False
        cboAltnRWY.Visible = False
        cboSubMode1.Visible = False
        cboFuze1.Visible = False
        cboSGL_PAIR1.Visible = False
        cboSubMode2.Visible = False
        cboFuze2.Visible = False
        cboSGL_PAIR2.Visible = False
        btnPopUp.Visible = False
        btnHADB.Visible = False
        btnTOSS.Visible = False
        btnNone.Visible = False
        btnSubMode1.Visible = False
        btnFuse1.Visible = False
        btnSGL_PAIR1.Visible = False
        btnSubMode2.Visible = False
        btnFuse2.Visible = False
        btnSGL_PAIR2.Visible = False
        numPitch.Visible = False
        cboAB.Visible = False
        btnToSpecSel.Visible = False
        ' objC keeps its own copies of the theater origin, size and projection, so they must be
        ' set before any coordinate conversion runs.
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        ' The labels start out matching the numeric taxi controls.
        lblRwyTaxiTime1.Text = CStr(numTaxi1.Value)
        lblRwyTaxiTime2.Text = CStr(numTaxi2.Value)

        ' The card is emptied before it becomes visible, so no stale values are shown.
        HideRouteStpts()
        HideTaxi()
        ClearBriefingLabels()
        ClearFlightplan()
        ClearTargets()
        ClearFuel()
        ClearFormation()
        ClearDTCLabels()
        ClearPackage()
        setToolTips()
        tltOrdnance.Active = True
        LoadBackgroundPics()
        fclsStartPicture.pgbProgress.Value += 10

        If fclsMain.blnDebug = True Then MessageBox.Show("End Datacard")

        Me.Visible = True

    End Sub

    Public Sub SetVersion(ByVal Version As Boolean)

        ' Dispose removes each control from the form for good, so a later call with True does not
        ' bring them back.
        blnVersion = Version

        If blnVersion = False Then
            btnWeather.Dispose()
            btnATIS.Dispose()
            btnKmSm.Dispose()
            btnGetDTC.Dispose()
            btnSaveDTC.Dispose()
            lblCallsignIni.Dispose()
            lblMissionIni.Dispose()
            txtLead_IDM.Dispose()
            txtWing1_IDM.Dispose()
            txtElement_IDM.Dispose()
            txtWing4_IDM.Dispose()
            txtLead_TCN.Dispose()
            txtWing1_TCN.Dispose()
            txtElement_TCN.Dispose()
            txtWing4_TCN.Dispose()
            txtIDM_1.Dispose()
            txtIDM_2.Dispose()
            txtIDM_3.Dispose()
            txtIDM_4.Dispose()
            txtIDM_5.Dispose()
            txtTCN_1.Dispose()
            txtTCN_2.Dispose()
            txtTCN_3.Dispose()
            txtTCN_4.Dispose()
            txtTCN_5.Dispose()
        End If
    End Sub

    Private Sub setToolTips()

        ttpInfo.SetToolTip(btnAirportSchedule, "Have a quick peak at who is departing before and after you.")

    End Sub

    ''' <summary>
    ''' Needed whenever fclsMain's theater values change after load, because objC does not read them
    ''' live.
    ''' </summary>
    Public Sub SetCoordData()
        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta
    End Sub
    Public Sub TempRenameDatacard()
        Dim fntPrinter As New Font("Arial", 12, FontStyle.Regular)

        ' This copies the current background into a bitmap that can be drawn on, so pnlPage_1 must
        ' already have a background image.
        Dim bmpDatacardtemp As New Bitmap(pnlPage_1.BackgroundImage)
        Dim Grafik As Graphics = Graphics.FromImage(bmpDatacardtemp)
        Dim brsBlack As New SolidBrush(Color.Black)
        Dim brsGrey As New SolidBrush(Color.FromArgb(200, 200, 200))

        'widen the grey row
        Grafik.FillRectangle(brsGrey, 396, 88, 70, 16)
        ' The second grey block covers the neighbouring frequency heading so the old text is
        ' painted over before the new label is drawn.
        Grafik.FillRectangle(brsGrey, 476, 88, 70, 16)

        'rename frequencies
        Grafik.DrawString("GND", fntPrinter, brsBlack, 410, 88)
        Grafik.DrawString("APP", fntPrinter, brsBlack, 494, 88)

        ' The old image is held so it can be disposed after the swap. The identity check keeps the
        ' newly displayed bitmap from being disposed. Each call draws onto a fresh copy of
        ' whatever image is current.
        Dim imgOld As Image = pnlPage_1.BackgroundImage
        pnlPage_1.BackgroundImage = bmpDatacardtemp
        Grafik.Dispose()
        brsBlack.Dispose()
        brsGrey.Dispose()
        fntPrinter.Dispose()
        If imgOld IsNot Nothing AndAlso imgOld IsNot bmpDatacardtemp Then imgOld.Dispose()
    End Sub


End Class
