Option Strict Off
Option Explicit On
Imports System.Math
Imports System.IO

Imports BMSUtils.BMSUtils.Resources
Imports BMSUtils.F4Structs

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    Dim P As New clsPhyconst
    Private L As New F4Utils.CampLib

    Dim objC As New clsCoordinates
    Private SH As New clsStringHelper

    Public blnVersion As Boolean = True

    Public blnDebug As Boolean = False

    ' recent mission files
    Public arrRecentCampList(4) As String
    ''' <summary>
    ''' VB bounds are inclusive, so (4) holds five recent entries and (0) holds one.
    ''' </summary>
    Public arrRecentTeList(4) As String

    Public blnLargeThr As Boolean = False


    '-------------------------------------------------------
    'New Map drawing code
    Public GameWorldW As Int32 = 2048  'Real World at scaling factor 0.3105
    Public GameWorldH As Int32 = 2048  'These must be even, in dual-screen, this will be the combined screen scale.
    Public CampW As Double = 3358699.5
    Public CampH As Double = 3358699.5
    ''' <summary>
    ''' FeetPerPixel * 2048 pixels = 1639.98999 * 2048, which is about 3358699.5, the CampW and
    ''' CampH values. Change these three together.
    ''' </summary>
    Public FeetPerPixel As Double = 1639.989990234375
    Dim picMapW As Int32 = 2048  'Real World at scaling factor 0.3105
    Dim picMapH As Int32 = 2048  'These must be even, in dual-screen, this will be the combined screen scale.
    Dim blnMap As Boolean = False
    Public blnLargeMap As Boolean = True
    Dim MapFull As Double = 1
    Dim ZoomNr As Double = 0.3105
    Public ZoomLimit As Double = 0.3369140625
    Public MapZoom As Double = MapFull
    Public MapPoint As New Point(0, 0)
    Public MousePos As New Point(0, 0)
    Public MapFontSize As Int32 = 12

    Dim decOrig_TGT(1) As Double
    Dim decOrig_IP(1) As Double

    ' variables for printing

    Public ProgramPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' DatabasePath ends with a backslash, so file names are appended to it directly.
    ''' </summary>
    Public DatabasePath As String = ProgramPath & "\Database\"
    ''' <summary>
    ''' A -1 upper bound gives an empty array, not Nothing. Length is 0, and For Each runs zero
    ''' times until the array is filled.
    ''' </summary>
    Dim arrStupidThr() As StupidThrs = New StupidThrs(-1) {}

    ' used to check for Falcon installed yes / no
    Public blnFalconInstalled As Boolean = False
    Public blnFalconFound As Boolean = False
    Dim blnTheaterInstalled As Boolean = False
    Dim strFalconLoc As String = ""
    Public strFalconDir As String = ""
    Public strLastFalconDir As String = ""
    Dim strTdfLoc As String = ""
    Public strCallsignLoc As String = "\User\Config\"
    Public strMissionLoc As String = "\data\Campaign\"
    Public strCallsignFile As String = ""
    Public strMissionFile As String = ""
    Public strLastCallsignFile As String = ""
    Public strLastMissionFile As String = ""
    Public strLastCallsignDir As String = ""
    Public strLastMissionDir As String = ""
    ' main data file name for opening previous session
    Public strLastDataCardFile As String = ""

    ' mission name for save mission as and print
    Public strMissionName As String = ""
    ' mission name for mission file header to open
    Dim strWriteMission As String = ""

    ' used as user name for printing and configuration save
    Public strUserName As String = ""
    ' used as names for file save 
    Dim strNames As String = ""

    ' maximum file version checking
    Dim maxFileVer As Int32 = 108
    ' to check when the open package is using PPT or STPT
    Dim strDocument As String = ""

    ' setup array
    Dim arrSetup(70) As String
    Dim arrMainSetup(26) As String
    Dim arrMapSetup(26) As String
    Dim arrDTCSetup(5) As String
    Dim arrPopUpSetup(30) As String
    Dim arrHADBSetup(30) As String
    Dim arrTOSSSetup(30) As String

    ' terrain data file array
    Dim arrTdf(0) As String
    ' tacan info
    Public arrStatIls() As StationsIls = New StationsIls(0) {}

    ' Falcon variable two dimensions array
    Dim MagVar(,) As Single = New Single(0, 0) {}

    ' Default area data center point
    Dim DEF_LAT_KOR As Double = 33.84376099724788
    Dim DEF_LONG_KOR As Double = 122.9999772813453
    Dim DEF_LAT_BKN As Double = 36.624981784135
    Dim DEF_LONG_BKN As Double = 10.999957851866
    Dim DEG_TO_MIN As Int32 = 60
    ''' <summary>
    ''' This is 1 / 60, the reciprocal of DEG_TO_MIN, so degrees * 60 * MIN_TO_DEG returns the same
    ''' degrees.
    ''' </summary>
    Dim MIN_TO_DEG As Double = 0.016666666666666666

    ''' <summary>
    ''' A 60 by 60 bound gives 61 by 61 grid cells.
    ''' </summary>
    Public Grid(60, 60) As String
    Dim blnGrid As Boolean = False
    Public blnApt As Boolean = True
    Public blnName As Boolean = True
    Public blnICAO As Boolean = False
    Public blnIATA As Boolean = False
    Public blnSTPT As Boolean = False
    Public blnSTPTnr As Boolean = False
    Public blnTrkDist As Boolean = False
    Public blnPPT As Boolean = False
    Public blnPPTnr As Boolean = False
    Public blnSave As Boolean = False
    Public blnTheaters As Boolean = False
    Public blnCountry As Boolean = False
    Public blnAirports As Boolean = False
    Public blnMapBuilding As Boolean = False
    Public blnMeasure As Boolean = False
    Public blnPoint1 As Boolean = False
    Public blnPoint2 As Boolean = False

    ' theater variables
    Dim arrTheaters() As Theaters = New Theaters(0) {}

    ' PPT type variables
    Public tblABCoords() As ABCoords = New ABCoords(500) {}
    Dim tblNavaids() As Navaid = New Navaid(0) {}

    ' text length to show in flight list
    Dim intCallsignLenght As Int32 = 0
    Dim intMissionLenght As Int32 = 0

    Public IFF_POS_EVENTS As Int32 = 2                  'one for now and one to erase it
    Public IFF_TIME_EVENTS As Int32 = 12
    Dim IFF_MAX_INTG_RANGE_NM As Single = 115      ' assume max MK-XII range of 100+nm as max
    Dim IFF_MODE_OFF As Int32 = -1
    Dim IFF_INVALID_MODE4KEY As Int32 = -2
    ' InPOS directions for the mode 4 key
    Dim IFF_POSDIR_NORTH As Int32 = 2
    Dim IFF_POSDIR_SOUTH As Int32 = 8
    Dim IFF_POSDIR_EAST As Int32 = 6
    Dim IFF_POSDIR_WEST As Int32 = 4
    Dim IFF_POSDIR_NONE As Int32 = 0

    Dim blnCheatSam As Boolean = False ' setting to load or not flag

    ' Initialize variables for font size and style.
    Dim FontSize As Int32 = 10
    Dim FF As FontFamily = FontFamily.GenericSansSerif

    Dim tblSamIntel() As Camp_PPT = New Camp_PPT(0) {}
    Public tblAF_PPT() As Camp_PPT = New Camp_PPT(0) {}
    Dim tblCheat_PptNoSpot() As Camp_PPT = New Camp_PPT(0) {}
    Dim tblCheat_PptOnMove() As Camp_PPT = New Camp_PPT(0) {}
    Dim tblCheat_PptInActive() As Camp_PPT = New Camp_PPT(0) {}
    Dim tblSamNoRadar() As Camp_PPT = New Camp_PPT(0) {}
    Dim tblSamOwnSide() As Camp_PPT = New Camp_PPT(0) {}
    Dim tblEnemySearchRadar() As Camp_PPT = New Camp_PPT(0) {}
    Dim tblFriendlySearchRadar() As Camp_PPT = New Camp_PPT(0) {}

    Public SelIntelPPT As Int32 = -1

    ''' <summary>
    ''' This holds nine entries, indexes 0 to 8, the same count as TeamBasicInfoTable.
    ''' </summary>
    Dim ReconLossTime() As UInt32 = New UInt32(8) {}

    'Flag images
    Dim FlagBlank As Bitmap = New Drawing.Bitmap(53, 31, Drawing.Imaging.PixelFormat.Format32bppArgb)

    'PatchMaps
    Dim PatchList(300, 1) As String
    Dim PatchresourceBundleReader As New F4ResourceBundleReader

    'Teamcolors
    Dim ColorTeam0 As Color = Color.White
    Dim ColorTeam1 As Color = Color.Green
    Dim ColorTeam2 As Color = Color.Blue
    Dim ColorTeam3 As Color = Color.Brown
    Dim ColorTeam4 As Color = Color.Orange
    Dim ColorTeam5 As Color = Color.Yellow
    Dim ColorTeam6 As Color = Color.Red
    Dim ColorTeam7 As Color = Color.DarkBlue
    Public ColorApt As Color = Color.Lime
    Dim ColorApt2 As Color = Color.Lime
    Dim ColorSam As Color = Color.Lime
    Dim ColorArmy As Color = Color.Lime
    Dim ColorPowerP As Color = Color.Lime
    Dim ColorBridge As Color = Color.Lime
    Dim ColorCCC As Color = Color.Lime
    Dim ColorTaskF As Color = Color.Lime

    ''' <summary>
    ''' SolidBrush keeps its own copy of the Color struct. Assigning a new ColorTeamX later does not
    ''' recolor these brushes, so each one must be recreated.
    ''' </summary>
    Dim BrushTeam0 As SolidBrush = New SolidBrush(ColorTeam0)
    Dim BrushTeam1 As SolidBrush = New SolidBrush(ColorTeam1)
    Dim BrushTeam2 As SolidBrush = New SolidBrush(ColorTeam2)
    Dim BrushTeam3 As SolidBrush = New SolidBrush(ColorTeam3)
    Dim BrushTeam4 As SolidBrush = New SolidBrush(ColorTeam4)
    Dim BrushTeam5 As SolidBrush = New SolidBrush(ColorTeam5)
    Dim BrushTeam6 As SolidBrush = New SolidBrush(ColorTeam6)
    Dim BrushTeam7 As SolidBrush = New SolidBrush(ColorTeam7)
    Public BrushApt As SolidBrush = New SolidBrush(ColorApt)
    Dim BrushApt2 As SolidBrush = New SolidBrush(ColorApt2)
    Dim BrushSam As SolidBrush = New SolidBrush(ColorSam)
    Dim BrushArmy As SolidBrush = New SolidBrush(ColorArmy)
    Dim BrushPowerP As SolidBrush = New SolidBrush(ColorPowerP)
    Dim BrushBridge As SolidBrush = New SolidBrush(ColorBridge)
    Dim BrushCCC As SolidBrush = New SolidBrush(ColorCCC)
    Dim BrushTaskforce As SolidBrush = New SolidBrush(ColorTaskF)

    'map icons
    Dim ImageIds() As ImageId = New ImageId(-1) {}

    ' general data variables
    Dim strPPT_file As String = "" ' ppt file name
    Dim strLine_file As String = ""
    Dim strTarget_file As String = ""
    Dim strOpen_file As String = ""
    Dim strHpn_file As String = ""
    Dim strBoth_file As String = ""
    Dim strEWS_file As String = ""
    Dim strMFD_file As String = ""
    Public strRadio_file As String = ""
    Public strSystems_file As String = ""
    Dim strWeapons_file As String = ""
    Dim strHarm_file As String = ""

    ' number of fed files
    Public numFed As Int32 = 0
    ' load error text
    Dim LoadErrorText As String = ""

    Public FltRadio() As FltRad = New FltRad(-1) {}

    ' weapon loadout and rack group variable
    Public AcRackGroup(15) As String
    ''' <summary>
    ''' Both bounds are inclusive, giving 151 rows by 61 columns.
    ''' </summary>
    Public RackGroupTable(150, 60) As Int32
    Public RackObjectTable(150) As RackObject
    Dim blnCT As Boolean = False ' Combat Ready Training
    Dim blnFED As Boolean = False ' Common FED data
    Dim blnACD As Boolean = False ' Common AC LOD data
    Dim blnDDP As Boolean = False ' Default Display
    Dim blnFCD As Boolean = False ' Common FM data
    Dim blnWLD As Boolean = False ' Wingman/Lead logic
    Dim blnPT As Boolean = False ' Plan View Template
    Dim blnICD As Boolean = False ' Icon Data 
    Dim blnOCD As Boolean = False ' Obstacle Icon Data
    Dim blnRCD As Boolean = False ' Runway 
    Dim blnRKT As Boolean = False ' COMMON RACKS TABLE
    Dim blnRWD As Boolean = False ' COMMON AC LOD DATA
    Dim blnSWD As Boolean = False ' WEAPON STRING 
    Dim blnSSD As Boolean = False ' STORES STRING 
    Public blnVCD As Boolean = False ' VIEW CONTROL TABLE
    Dim blnUCD As Boolean = False ' COMMON WEAPON STATUS 
    Dim blnVSD As Boolean = False ' View Definitions 
    Dim blnWCD As Boolean = False ' COMMON Waypoint type 
    ' Weapon strings table
    Dim blnObjStr As Boolean = False
    ''' <summary>
    ''' This holds 65 weapon names, indexes 0 to 64.
    ''' </summary>
    Dim StoresList(64) As StoresStr ' weapon name list loaded from Bmsdata.ws (BMS4, BMS4.10+)
    ' loadouts slot "points"
    Public LoadoutTable(15) As Loadout
    '---------------------------

    ' lead table
    Public LeadTable(10) As Lead

    ' string table
    Dim StringIndex(4016) As Int32


    '----------------------------
    ' for campaign and mission data

    Dim EmbeddedFileInfoTabel(20) As EmbeddedFileInfo

    ' campaign
    Public CampaignTable(1) As CampaignClassDataType
    Public ObjectiveTable(-1) As BMSUtils.Objective
    Public ObjectiveDeltaTable(-1) As BMSUtils.ObjectiveDeltas
    Public TeamBasicInfoTable(8) As TeamBasicInfo
    Dim PersistantTable(-1) As PersistantObject 'In BMS there four diferent strutures to storage persistent Object.
    ''' <summary>
    ''' This holds 1001 pilot slots, indexes 0 to 1000.
    ''' </summary>
    Dim PilotsTable(1000) As Pilots ' Callsign/IDs for BMS 4.33+ data file
    Public CallsignTable(160) As Callsigns
    Dim PoliticalTable(100) As Political
    Public UnitTable(-1) As BMSUtils.Unit

    ' reset all flights listbox
    Public SelFlightNr As Int32 = -1

    ' actual PPT
    Public PPT(-1) As PPTini

    Public blnPPTloaded As Boolean = False ' flag if PPT data is loaded

    ' variables for PPT / threat / vehicle relationship
    Dim VehToPPT(-1) As VehToPptIni

    ' Latest fmap file version
    Dim LatestFmapFileVersion As Int32 = 8

    'Map Variables
    '----------------------------------
    Dim MAXUSERSHIFT As Int32 = 6 '3 is used by converters
    Dim NUMCELLS As Int32 = 9  'Must be odd so userX,Y (center cell) is available.
    ' This is a cell or map square. Cannot be changed without converting terrain
    Public CELLSIZE As Int32 = 57344 ' 16nm * 70 feety => BMS and SP2 => C
    ''' <summary>
    ''' 57344 / 2 = 28672 feet. This is computed from CELLSIZE when the form is created, so a later
    ''' change to CELLSIZE leaves it unchanged.
    ''' </summary>
    Dim HALFCELLSIZE As Single = CELLSIZE / 2 '24576
    ''' <summary>
    ''' With NUMCELLS = 9 this is (9 - 1) / 2 = 4 cells. An odd NUMCELLS keeps this a whole number.
    ''' </summary>
    Dim HALFCELLS As Single = (NUMCELLS - 1) / 2 ' the distance from mapX/Y to the center of the closest transition
    ''' <summary>
    ''' 4 * 57344 = 229376 feet. It is fixed at construction, like HALFCELLSIZE.
    ''' </summary>
    Dim VPSHIFT As Single = (HALFCELLS * CELLSIZE) ' viewpoint shift on X & Y axis



    'SP2 Variables
    '------------------------------------------

    Dim WeatherTable(1) As Weather              'Address 00000203]
    Dim XCELLS As Int32 = -1                    'Address 0002E570]
    Dim YCELLS As Int32 = -1                    'Address 0002E56C]


    'Negative values means we use an action on a weather layer (0-3) instead
    'of changing the actual layer
    Dim Map_ContrailLayer(3) As Int32           'Address 01EF4380]

    Public WeatherType(,) As Int32 = New Int32(0, 0) {}            'Address 01EF4600]

    Public Pressure(,) As Int32 = New Int32(0, 0) {}               'Address 01EF3554]
    Public Temperature(,) As Single = New Single(0, 0) {}          'Address 01EF3558]
    Public WindSpeed(,) As Single = New Single(0, 0) {}            'Address 01EF355C]
    Public WindHeading(,) As Single = New Single(0, 0) {}          'Address 01EF3560]
    Public WindSpeedNew(,,) As Single = New Single(0, 0, 0) {}     'Address 01EF3564]
    Public WindHeadingNew(,,) As Single = New Single(0, 0, 0) {}   'Address 01EF35D4]

    Dim WeatherTypeLarge(,) As Single = New Single(0, 0) {}     'Address 01EF4BC4]
    Dim PressureLarge(,) As Single = New Single(0, 0) {}        'Address 01EF4BC8]
    Dim TemperatureLarge(,) As Single = New Single(0, 0) {}     'Address 01EF4BCC]
    Dim WindSpdLarge(,) As Single = New Single(0, 0) {}         'Address 01EF4BD0]
    Dim WindHdgLarge(,) As Single = New Single(0, 0) {}         'Address 01EF4BD4]
    'Generic Decks
    Dim StratusBase(,) As Single = New Single(0, 0) {}          'Address 02006280]
    'Cumulus Layer
    Public CumulusBase(,) As Single = New Single(0, 0) {}          'Address 01EF4BD8]
    Public CumulusSize(,) As Single = New Single(0, 0) {}          'Address 01EF4BDC]
    Public CumulusDensity(,) As Int32 = New Int32(0, 0) {}         'Address 01EF4BE0]
    Public HasTowerCumulus(,) As Int32 = New Int32(0, 0) {}        'Address 01EF4BE0]
    Public HasShowerCumulus(,) As Int32 = New Int32(0, 0) {}       'Address 01EF4BE0]
    'Fog Layer
    Public FogEndBelowLayerMapData(,) As Single = New Single(0, 0) {}  'Address 02006864]
    ' Fog Z Coordinates (distance from the ground)
    Dim FogLayerZ(,) As Single = New Single(0, 0) {}            'Address 02006868]



    Dim MaxJstarRange As Int32 = 200


    ' to save the 1, 3, 5, 10, 20 checking
    Public tblCampSTPT(24) As Camp_STPT
    Public tblCampPPT(14) As Camp_PPT
    Public tblCampLine(23) As Camp_Line
    Public tblCampTgt(100) As Camp_TGT
    Public tblCampOpen(8) As Camp_STPT
    Public tblCampHpn(9) As Camp_STPT

    ' to save the 1, 3, 5, 10, 20 checking
    Public tblMissionSTPT(24) As TE_STPT
    Public tblMissionPPT(15) As Camp_PPT
    Public tblMissionLine(23) As TE_Line
    Public tblMissionTgt(100) As Camp_TGT
    Public tblMissionOpen(8) As TE_STPT
    Public tblMissionHpn(9) As TE_STPT

    ''' <summary>
    ''' AllPaintingInWmPaint combined with DoubleBuffer draws the form off-screen in one WM_PAINT
    ''' pass. This avoids flicker when the map is redrawn.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        ' The callsign tables in the sizes the loader gives them, so a save with no callsign file
        ' loaded writes every section with its defaults.
        CampEWS.Program = New EWS_Program(5) {}
        CampMFD = New Camp_MFD_Mode With {.A_G = New Camp_MFD(3) {}, .A_A = New Camp_MFD(3) {}, .NAV = New Camp_MFD(3) {}, .MSL = New Camp_MFD(3) {}, .DGF = New Camp_MFD(3) {}, .S_J = New Camp_MFD(3) {}}
        CampRadio = New Camp_Radio With {.UHF = New Integer(20) {}, .VHF = New Integer(20) {}, .UHFcomment = New String(20) {}, .VHFcomment = New String(20) {}}
        CampIff.timeSettings = New IFFTimeData(IFF_TIME_EVENTS) {}
        CampIff.posSettings = New IFFPOSData(IFF_POS_EVENTS) {}
        CampHarm.Table = New Camp_Harm_Threats(4) {}
    End Sub

    ''' <summary>
    ''' The form stays hidden until every table, setting and control is filled. The start picture's
    ''' progress bar shows how far loading has got, and that form is closed only at the end.
    ''' </summary>
    Private Sub fclsMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If blnDebug Then
            MessageBox.Show("Start Main")
        End If
        MakeTrayIcon()
        My.Forms.fclsStartPicture.pgbProgress.Value += 10
        Me.Visible = False
        ' These load flags are cleared here and set true only after the data they guard has been
        ' read.
        blnLoaded = False
        blnLoadedSetup = False
        blnFalconDb = False
        blnMissionLoaded = False
        blnBackupIniLoaded = False
        blnMapBuilding = False
        btnMapBuilding.Visible = False
        MapBuildingSelection()
        TextColors()
        GridSelection()
        MapBuildingSelection()
        STPTSelection()
        showSTPTnr()
        ShowTrkDist()
        PPTSelection()
        ShowPPTnr()
        LineSelection()
        TankerSelection()
        blnPopUpFlag = False
        blnHADBFlag = False

        ' These default data file paths are fixed under the program folder, not the simulator
        ' folder.
        strPPT_file = ProgramPath & "\Files\PPT\PPT.pth"
        strLine_file = ProgramPath & "\Files\LINE\LINE.lns"
        strBoth_file = ProgramPath & "\Files\Both.plf"
        strEWS_file = ProgramPath & "\Files\EWS\EWS.ews"
        strMFD_file = ProgramPath & "\Files\MFD\MFD.mfd"
        strRadio_file = ProgramPath & "\Files\Radio\Radio.rad"
        strSystems_file = ProgramPath & "\Files\System\SYS.sts"
        strWeapons_file = ProgramPath & "\Files\Weapons\WPN.wpn"

        ' The theater, country, airport and area tables are read here. Every check below depends
        ' on this call.
        ReadWdpDatabase()
        If TheaterTable IsNot Nothing Then
            numTheaters = TheaterTable.Length
            ' The theaters count as loaded with one row, the countries and airports only with more
            ' than one. Nothing leaves the flag False.
            If TheaterTable.Length > 0 Then
                blnTheaters = True
            Else
                blnTheaters = False
            End If
            ' Countries are checked only when theaters loaded, and airports only when countries
            ' loaded. If a higher table fails, the lower flags keep their earlier False value.
            If CountryTable IsNot Nothing Then
                numCountries = CountryTable.Length
                If CountryTable.Length > 1 Then
                    blnCountry = True
                Else
                    blnCountry = False
                End If
                If AirportTable IsNot Nothing Then
                    numAirports = AirportTable.Length
                    If AirportTable.Length > 1 Then
                        blnAirports = True
                    Else
                        blnAirports = False
                    End If
                Else
                    MessageBox.Show("Airport.xml file did not load correctly", "Caution")
                    blnAirports = False
                End If
            Else
                MessageBox.Show("Country.xml file did not load correctly", "Caution")
                blnCountry = False
            End If
            ' This runs whenever the theater table exists, even if the country or airport tables
            ' failed to load.
            FillTheater()
        Else
            MessageBox.Show("Theater.xml file did not load correctly", "Caution")
            blnTheaters = False
        End If
        If AreaTable IsNot Nothing Then
            ' Unlike the other counts, this stores the last index (Length - 1), not the row count.
            ' If AreaTable is Nothing, numAreas keeps its previous value.
            numAreas = AreaTable.Length - 1
        End If

        ReadFedInfo()
        ' FalconVersion is set before SetVersion and IncreaseVersion, which run next.
        FalconVersion = "BMS"
        SetVersion()
        IncreaseVersion()
        ' Setup also runs again further down, after Side has been taken from StartupSide.
        Setup()
        MapAtStartup()
        AptSelection()
        If chbAptName.Checked Then
            AptNameSelection("Name")
        Else
            AptNameSelection("empty")
        End If
        MaximumSize = New Size(1980, 1200)
        SetScreen()
        ' Theater changes are enabled before the combo box selection below is set.
        blnAllowThrChange = True

        Dim intThrID As Int32
        If blnTheaters Then
            ' An empty ThrDatabaseName, or a name GetTheaterID cannot match (-1), keeps the
            ' current intTheaterID.
            If ThrDatabaseName <> "" Then
                intThrID = GetTheaterID(ThrDatabaseName)
                If intThrID <> -1 Then
                    intTheaterID = intThrID
                End If
            End If
            intTheaterRow = GetTheaterRow(intTheaterID)
            ' The combo box shows the name passed through L.FixName, so its items must use the
            ' same form for this selection to match.
            tscTheater.SelectedItem = L.FixName(New String(TheaterTable(intTheaterRow).name))
        End If
        If blnCountry Then
            intCountryRow = GetCountryRow(intCountryID)
        End If

        ' FalconKey is skipped when the remembered simulator folder is the program folder itself.
        If strLastFalconDir <> ProgramPath Then
            FalconKey(strLastFalconDir)
        End If
        ' These steps run in this order: locate the install, read its version, then read its
        ' config. The DTC MFD boxes are filled only after that.
        FalconLoc()
        GetFalconVer()
        ReadBmsCfg()
        Me.cntDTC.FillMfdBoxes()

        ' When no mission was remembered, this default file name is joined directly onto
        ' campaigndir, so campaigndir must end with a path separator.
        If strLastTeFile = "" Then
            strLastTeFile = campaigndir & "-BMS5-001 Multinational War.tac"
        End If
        ' This takes the folder of the last mission file, whether that file was remembered or is
        ' the default set above.
        strLastMissionDir = Path.GetDirectoryName(strLastTeFile)

        ' When the saved theater list path is missing, it is rebuilt from the simulator folder.
        ' The layout depends on blnVersion.
        If Not File.Exists(strTdfLoc) Then
            If blnVersion Then
                strTdfLoc = strFalconDir & "\Data\Terrdata\theaterdefinition\theater.lst"
            Else
                strTdfLoc = strFalconDir & "\theater.lst"
            End If
        End If
        SetDefaultDir()
        ReadTdf(strTdfLoc)
        FalconCurTheater()
        SetRecentFile()
        ReadPilotCalligns()
        ReadVehToPPT()
        strLastMissionFile = strMissionFile

        ' VB And evaluates both comparisons. The datacard rename happens only when both version
        ' tests pass.
        If MinorPart >= 34 And Build > 17665 Then
            Me.cntDataCard.TempRenameDatacard()
        End If

        strProgram = "DataCard"
        ' strProgram is assigned just above, so the DataCard branch is the one taken here. The DTC
        ' case falls back to DataCard when blnVersion is False.
        Select Case strProgram
            Case "PopUp"
                PopUp()
                tsbPopUp.Select()
            Case "HADB"
                HADB()
                tsbHADB.Select()
            Case "TOSS"
                TOSS()
                tsbTOSS.Select()
            Case "DTC"
                If blnVersion Then
                    DTC()
                    tsbDTC.Select()
                Else
                    DataCard("DataCard")
                    tsbDataCard.Select()
                End If
            Case "Performance"
                Performance()
                tsbPerformance.Select()
            Case "DataCard"
                DataCard("DataCard")
                tsbDataCard.Select()
            Case "Threats"
                Threats()
                tsbThreats.Select()
            Case "Munition"
                Munition()
                tsbMunition.Select()
            Case Else
                DataCard("DataCard")
                tsbDataCard.Select()
        End Select

        ' blnLoaded is set before SetTheater and the control initialisation below, which therefore
        ' run with the form marked as loaded.
        blnLoaded = True
        Me.cntDTC.blnLoaded = True
        ' blnSelectingFlight is True only while the theater names and the theater are set, and
        ' False afterwards.
        blnSelectingFlight = True
        getStupidTheaterNames()
        SetTheater()
        blnSelectingFlight = False
        Me.cntDataCard.FillMap()
        Me.cntDataCard.FillWeaponProfile()
        My.Forms.fclsStartPicture.pgbProgress.Value = 180
        ' The second Setup call runs after Side is set from StartupSide.
        Side = StartupSide
        Setup()
        Me.cntDataCard.SetRangeType()
        ' blnLoadedSetup becomes True only after both Setup calls. The DTC and performance panels
        ' are filled after that.
        blnLoadedSetup = True
        ' The DTC panel reads the campaign file, then the airport database, then the departure
        ' data, in that order.
        Me.cntDTC.GetCampFile()
        Me.cntDTC.Database(intAirportID)
        Me.cntDTC.Departure(intAirportID, CStr(0))
        Me.cntPerformance.Database(intAirportID, CStr(0))
        Me.cntPerformance.ProgramflowTurn()
        Me.cntPerformance.TypeChange()
        Me.cntPerformance.ProgramFlow()
        Me.cntDataCard.FillAtisLabel()
        ' The PopUp, HADB and TOSS panels are each run once with True before the form is shown.
        Me.cntPopUp.ProgramFlow(True)
        Me.cntHADB.ProgramFlow(True)
        Me.cntTOSS.ProgramFlow(True)
        ' The main form is made visible first, and only then is the start picture closed.
        Me.Visible = True
        My.Forms.fclsStartPicture.Close()
        Me.Cursor = Cursors.Arrow
        If blnDebug Then
            MessageBox.Show("Done Main")
        End If
    End Sub

    Private Sub fclsMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load has finished, so the last mission opens into a fully built,
        ' visible form.
        If AutoLoadLastMission Then
            ' CamTeTrn 0 opens the last campaign file. Values 1 and 2 both open the last TE file,
            ' and any other value opens nothing.
            If CamTeTrn = 0 Then
                Me.cntDataCard.OpenFile(strLastCampFile)
            ElseIf CamTeTrn = 1 Then
                Me.cntDataCard.OpenFile(strLastTeFile)
            ElseIf CamTeTrn = 2 Then
                Me.cntDataCard.OpenFile(strLastTeFile)
            End If
        End If
    End Sub

    Private Sub fclsMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The tray icon is hidden and disposed before settings are written. Otherwise the icon can
        ' stay in the notification area after the process ends.
        trayicon.Visible = False
        trayicon.Dispose()
        ' Settings are written on every close. The close itself is never cancelled here.
        WriteSetup()
    End Sub
End Class
