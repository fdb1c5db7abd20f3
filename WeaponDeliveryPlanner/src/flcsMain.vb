' Holds the state of the main Windows Forms window as instance fields that other code reads and
' writes directly. That state includes menu and toolbar controls, program and install paths, map
' geometry and zoom values, drawing colours, brushes and icon bitmaps, tables loaded from database
' and campaign files, and the current mission's steerpoints and settings. No field has an
' initialiser, so each starts at its type's default until code assigns it. Arrays, strings,
' bitmaps and brushes start as Nothing, numbers as 0 and Booleans as False, and Point, PointF and
' Color start zeroed. The class also declares the Win32 MoveWindow entry point from User32.dll,
' which positions and sizes a window by handle.
Imports BMSUtils.BMSUtils
Imports BMSUtils
Imports BMSUtils.F4Structs
Imports System.Drawing.Drawing2D
Imports System.IO.Directory
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports LzssManaged
Imports System.IO
Imports Database
Imports Database.DatabaseStructs
Imports WeaponDeliveryPlanner.Common
Imports WeaponDeliveryPlanner.Common.Vectors
Imports System.ComponentModel
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class flcsMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The menu items here are declared WithEvents, so handler methods can attach to their events
    ''' with a Handles clause. Assigning a new MenuItem to one of these fields detaches those
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents mnuOpenMission As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSep2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These are five separate fields, indexed 0 to 4, rather than an array. Code that fills the
    ''' recent list has to address each one by name, for example with a Select Case on the index.
    ''' </summary>
    Friend WithEvents mnuRecent0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The CheckBox and ToolStripButton are also WithEvents, so the same Handles rule applies to
    ''' their CheckedChanged and Click events.
    ''' </summary>
    Friend WithEvents chbPreventEnlarge As System.Windows.Forms.CheckBox
    Friend WithEvents tsbMissionBrief As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuBriefing As System.Windows.Forms.MenuItem

    Private P As clsPhyconst
    Private L As CampLib ' used for accessing the ICP (Campaign*.lst) files
    '//////////////////////////////////////////////////////////////////////////////////////
    'Forms Settings
    '// Program Version
    Public TITLE As String
    ''' <summary>
    ''' Version, FalconVersion, Ver, MajorPart and MinorPart are all Strings, and Build is an
    ''' Integer. Ordering versions numerically has to use Build or parse the strings first, because
    ''' comparing "1.10" with "1.9" as text puts "1.10" first.
    ''' </summary>
    Public Version As String
    Public blnVersion As Boolean
    Public FalconVersion As String    ' Like 1.08
    Public Ver As String    ' Like beta 2
    Public MajorPart As String    ' Part of a version like 1.08
    Public MinorPart As String    ' Like build 128

    Public Build As Integer 'current build number
    Public blnDebug As Boolean  'are we creating a debug file
    Public Screen As String 'what screen image are we using
    '//Register
    Private StartLoc As System.Drawing.Point
    Private blnSaveLoc As Boolean
    Public blnTargetStpt As Boolean
    Public Side As Integer
    Private StartupSide As Integer
    Public blnToolTips As Boolean
    ''' <summary>
    ''' This is a dynamic array that stays Nothing until it is assigned or ReDim'd. Reading its
    ''' Length or any element before then throws NullReferenceException, and the same applies to
    ''' every other unbounded array field here.
    ''' </summary>
    Private arrRecentList() As String
    Public blnLargeThr As Boolean
    '//////////////////////////////////////////////////////////////////////////////////////
    'Map Variables
    Public GameWorldW As Integer
    Public GameWorldH As Integer
    Public CampW As Double
    Public CampH As Double
    Public FeetPerPixel As Double  ' BMS 4.32
    ''' <summary>
    ''' Bitmap wraps an unmanaged GDI+ image. When one of these fields is overwritten, the earlier
    ''' bitmap keeps its native memory until it is disposed or finalised, so the old value should be
    ''' disposed when it is being replaced.
    ''' </summary>
    Public bitThrMap As Bitmap
    Public bitThrMapWhite As Bitmap
    Private bitRuler As Bitmap 'This will contain the map ruler (latitude/longitude grid)
    Private bitBackup As Bitmap
    Private picMapW As Integer 'real width of the pciture inside the picturebox due to Autosize
    Private picMapH As Integer 'real Height of the pciture inside the picturebox due to Autosize
    Private blnMap As Boolean
    Public blnLargeMap As Boolean
    'Zoom Variables
    'Map Colors
    Private MapFull As Double  'used for zoom function
    Public ZoomCorrection As Double  'used for zoom function
    Public ZoomNr As Double   'Mapimage scaling
    Public ZoomLimit As Double
    Public ScreenWidth As Integer
    Public MapZoom As Double   'map scale
    ''' <summary>
    ''' MapPoint and MousePos are integer Points, while CurPos, CurFeet and FixFeet are PointF,
    ''' which holds Singles. A Single carries about seven significant digits: near 1,000,000 feet,
    ''' representable values are 0.0625 ft apart, and near 2,000,000 they are 0.125 ft apart.
    ''' </summary>
    Public MapPoint As Point
    Public MousePos As Point
    Public CurPos As PointF
    Public CurFeet As PointF
    Public FixFeet As PointF    ' need this in Mouse events, picTarget_Paint only code that sets this
    Public intLine As Integer
    ''' <summary>
    ''' These Double arrays have no declared bounds, so their length comes from whichever code first
    ''' assigns or ReDims them.
    ''' </summary>
    Public decOrig_TGT() As Double
    Public decOrig_IP() As Double
    Private strWDPName As String
    Public CurrentCard As Integer
    ''' <summary>
    ''' The directory and path strings default to Nothing. The &amp; operator treats Nothing as an
    ''' empty string, so joining an unset directory with a file name yields just the file name, or a
    ''' path starting with "\" that points at the root of the current drive.
    ''' </summary>
    Public ProgramPath As String
    Public AtoExp As Boolean
    Public blnThrFound As Boolean
    Public campaigndir As String   '\\falcon directory
    Public terraindir As String
    Public artdir As String
    Public moviedir As String
    Public objectdir As String
    Public sounddir As String
    Public prevObjectdir As String
    Public PptPath As String
    Public DatabasePath As String
    Public filename As String
    Public DataCardPath As String
    Public blnSetupFile As Boolean
    Private strPaperName As String
    Public blnSavePicSize As Boolean
    '//////////////////////////////////////////////////////////////////////////////////////
    'File Paths
    Public CurTheater As String
    Public Theater As String
    Public blnFalconInstalled As Boolean
    Public blnFalconFound As Boolean
    Public blnTheaterInstalled As Boolean
    Public strFalconLoc As String    ' To be able to save to register
    Public strFalconDir As String    ' Need this in a global variable
    Public strLastFalconDir As String
    Public strTdfLoc As String
    Public strCallsignLoc As String
    Public strMissionLoc As String
    '//////////////////////////////////////////////////////////////////////////////////////
    'Data Card Info
    Public strCallsignFile As String
    Public strMissionFile As String
    Public strLastCallsignFile As String
    Public strLastMissionFile As String
    Public strLastCallsignDir As String
    Public strLastMissionDir As String
    Public strLastDataCardFile As String
    Public strMissionName As String
    Public strWriteMission As String   'Folder name to write Mission
    Public strUserName As String
    Private strNames As String
    ''' <summary>
    ''' The four flight-position Integers default to 0, which is also a valid array index. A 0 here
    ''' is not proof that a value was assigned.
    ''' </summary>
    Public intLead As Integer
    Public intWing1 As Integer
    Public intElement As Integer
    Public intWing4 As Integer
    '//////////////////////////////////////////////////////////////////////////////////////
    Public TeFile As String
    Public strLastTeFile As String
    Public strLastCampFile As String
    ''' <summary>
    ''' intFileVer is a Private Integer, while FileVersion further down is a Public Short with a
    ''' range of -32768 to 32767. Converting a value above 32767 into the Short with CShort throws
    ''' OverflowException.
    ''' </summary>
    Private intFileVer As Integer
    Public WeatherFile As String
    Public blnMissionLoaded As Boolean
    Public CamTeTrn As Integer
    Public blnBackupIniLoaded As Boolean
    Private strDocument As String    ' Implies file path, but only takes file name
    'Ini Files
    Public arrSetup() As String        'stores entire setup file
    Public arrMainSetup() As String     'stores main setup file
    Public arrMapSetup() As String     'stores Map setup file
    Public arrDTCSetup() As String     'stores DTC setup file
    Public arrPopUpSetup() As String
    Public arrHADBSetup() As String
    Public arrTOSSSetup() As String
    Public arrTdf() As String             ' BMS 4.33
    Public arrStatIls() As StationsIls    ' BMS 4.33

    'Forms
    ' Moved out of function so that one method could be used to write to the setup file
    Private strProgram As String
    ''' <summary>
    ''' The next fields are flags and a selection marker that code outside this class can set, apart
    ''' from the two Private flags.
    ''' </summary>
    Public strSelectionFlag As String
    Private blnPopUpFlag As Boolean
    Private blnHADBFlag As Boolean
    Public blnLoaded As Boolean
    Public blnCloseAfterTimer As Boolean
    Public blnSelectingFlight As Boolean
    '//////////////////////////////////////////////////////////////////////////////////////
    'Constants:
    'All computations involving Google Earth ICS coordinates are measured in the Topocentric Horizon coordinate system 
    'An xyz coordinate system with its origin at a point on the Earth's surface, often chosen to lie in the same vertical as the SRZ origin, and the z-axis in the direction of the plumb bob. Found by rotating SRZ about the y-axis by (90 - latitude) and about the z-axis by longitude
    Public DEF_LAT_KOR As Double
    Public DEF_LONG_KOR As Double
    Public DEF_LAT_BKN As Double
    Public DEF_LONG_BKN As Double
    Public DEG_TO_MIN As Integer ' Minutes in Degree
    Public MIN_TO_DEG As Double ' Degree in Minutes
    Public FALCON_ORIGIN_LAT As Double ' decimal degrees
    Public FALCON_ORIGIN_LONG As Double ' decimal degrees
    '//////////////////////////////////////////////////////////////////////////////////////
    'Grid
    Public Orig_LAT_Deg As Double
    Public Orig_LON_Deg As Double
    Public Grid(,) As String
    Public blnGrid As Boolean
    '//////////////////////////////////////////////////////////////////////////////////////
    'Airports + RWY // ILS
    Public AptInTheater As Integer
    Public blnApt As Boolean
    Public blnName As Boolean
    Public blnICAO As Boolean
    Public blnIATA As Boolean
    Public blnSTPT As Boolean
    Private blnSTPTnr As Boolean
    Private blnTrkDist As Boolean
    Public blnPPT As Boolean
    Private blnPPTnr As Boolean
    Private blnSave As Boolean
    Private strPaper As String
    Public blnTheaters As Boolean
    Public blnCountry As Boolean
    Public blnAirports As Boolean
    Private blnMapBuilding As Boolean
    Public blnMeasure As Boolean
    Public blnPoint1 As Boolean
    Public blnPoint2 As Boolean
    ''' <summary>
    ''' Point1 and Point2 are PointF structures, and blnPoint1 and blnPoint2 are separate Booleans.
    ''' A point left at (0,0) is indistinguishable from one placed at the map origin, so only a flag
    ''' can tell whether a point was set.
    ''' </summary>
    Public arrTheaters() As Theaters
    Private Point1 As PointF
    Private Point2 As PointF
    ''' <summary>
    ''' tblABCoords and tblNavaids are unbounded arrays of ABCoords and Navaid, each Nothing until
    ''' loaded.
    ''' </summary>
    Public tblABCoords() As ABCoords
    Public tblNavaids() As Navaid
    Public MapName As String
    ''' <summary>
    ''' intCallsignLenght and intMissionLenght are plain Integers with no tie to the strings whose
    ''' lengths they may hold, so they must be updated alongside those strings.
    ''' </summary>
    Public intCallsignLenght As Integer
    Public intMissionLenght As Integer
    Private blnCheatSam As Boolean
    ''' <summary>
    ''' FontSize is an Integer, but Font constructors take a Single em-size, so it widens implicitly
    ''' and cannot express fractional sizes such as 8.5.
    ''' </summary>
    Private FontSize As Integer
    Public FF As FontFamily
    ''' <summary>
    ''' Each Camp_PPT table sits beside its own Integer count, and nothing links the two. In VB,
    ''' ReDim a(n) creates n + 1 elements, so a count of 5 matches ReDim a(4). Using ReDim a(5)
    ''' leaves one extra default element that a loop to UBound would visit.
    ''' </summary>
    Public tblAF_PPT() As Camp_PPT
    Public tblCheat_PptNoSpot() As Camp_PPT
    Public tblCheat_PptOnMove() As Camp_PPT
    Public tblCheat_PptInActive() As Camp_PPT
    Public tblSamNoRadar() As Camp_PPT
    Public tblSamOwnSide() As Camp_PPT
    Public tblEnemySearchRadar() As Camp_PPT
    Public tblFriendlySearchRadar() As Camp_PPT
    Public nmbOfPPT As Integer
    Public nmbOfCheatPPTNoSpot As Integer
    Public nmbOfCheatPPTOnMove As Integer
    Public nmbOfCheatPPTInActive As Integer
    Public nmbOfSamNoRadar As Integer
    Public nmbOfSamOwnSide As Integer
    Public nmbOfEnemySearchRadar As Integer
    Public nmbOfFriendlySearchRadar As Integer
    Public SelIntelPPT As Integer
    ''' <summary>
    ''' The Tanker arrays for tanker, AWACS and JSTAR tracks share one element type, each with its
    ''' own separate Integer number field.
    ''' </summary>
    Public tblTankerTrack() As Tanker
    Public tblAwacsTrack() As Tanker
    Public tblJSTARTrack() As Tanker
    Public TankerNR As Integer
    Public AwacsNR As Integer
    Public JstarNR As Integer
    ''' <summary>
    ''' UInteger holds 0 to 4,294,967,295. With VB's default overflow checking, a subtraction that
    ''' would go below zero, such as 5UI - 10UI, throws OverflowException instead of wrapping.
    ''' </summary>
    Public ReconLossTime() As UInteger
    ''' <summary>
    ''' FlagBlank is typed Object, so it accepts any value. Value types stored in it are boxed, and
    ''' reading them back needs a conversion such as CType.
    ''' </summary>
    Public FlagBlank As Object
    ''' <summary>
    ''' PatchList is a two-dimensional String array, and ReDim Preserve can grow only its second
    ''' dimension.
    ''' </summary>
    Public PatchList(,) As String
    Public PatchresourceBundleReader As BMSUtils.BMSUtils.Resources.F4ResourceBundleReader
    ''' <summary>
    ''' Color is a structure whose default equals Color.Empty, with ARGB all zero and so an alpha of
    ''' 0. A brush or pen built from an unassigned team colour therefore draws fully transparent.
    ''' </summary>
    Private ColorTeam0 As Color
    Private ColorTeam1 As Color
    Private ColorTeam2 As Color
    Private ColorTeam3 As Color
    Private ColorTeam4 As Color
    Private ColorTeam5 As Color
    Private ColorTeam6 As Color
    Private ColorTeam7 As Color
    Private ColorApt As Color
    Private ColorApt2 As Color
    Private ColorSam As Color
    Private ColorArmy As Color
    Private ColorPowerP As Color
    Private ColorBridge As Color
    Private ColorCCC As Color
    Private ColorTaskF As Color
    ''' <summary>
    ''' There are eight team brushes, BrushTeam0 to BrushTeam7, matching the eight ColorTeam fields,
    ''' plus the category brushes. A SolidBrush holds a GDI+ handle and copies its colour when
    ''' created, so changing a ColorTeam field afterwards does not recolour an existing brush.
    ''' </summary>
    Private BrushTeam0 As SolidBrush
    Private BrushTeam1 As SolidBrush
    Private BrushTeam2 As SolidBrush
    Private BrushTeam3 As SolidBrush
    Private BrushTeam4 As SolidBrush
    Private BrushTeam5 As SolidBrush
    Private BrushTeam6 As SolidBrush
    Private BrushTeam7 As SolidBrush
    Private BrushApt As SolidBrush
    Private BrushApt2 As SolidBrush
    Private BrushSam As SolidBrush
    Private BrushArmy As SolidBrush
    Private BrushPowerP As SolidBrush
    Private BrushBridge As SolidBrush
    Private BrushCCC As SolidBrush
    Private BrushTaskforce As SolidBrush
    'variables for map graphic
    Public IconVertDblBlue As Bitmap
    Public IconVertDblBrown As Bitmap
    Public IconVertDblGreen As Bitmap
    Public IconVertDblGray As Bitmap
    Public IconVertDblOrange As Bitmap
    Public IconVertDblRed As Bitmap
    Public IconVertDblWhite As Bitmap
    Public IconVertDblYellow As Bitmap
    Public IconLngHorzBlue As Bitmap
    Public IconLngHorzBrown As Bitmap
    Public IconLngHorzGreen As Bitmap
    Public IconLngHorzGray As Bitmap
    Public IconLngHorzOrange As Bitmap
    Public IconLngHorzRed As Bitmap
    Public IconLngHorzWhite As Bitmap
    Public IconLngHorzYellow As Bitmap
    Public IconLngVertBlue As Bitmap
    Public IconLngVertBrown As Bitmap
    Public IconLngVertGreen As Bitmap
    Public IconLngVertGray As Bitmap
    Public IconLngVertOrange As Bitmap
    Public IconLngVertRed As Bitmap
    Public IconLngVertWhite As Bitmap
    Public IconLngVertYellow As Bitmap
    Public IconLng45Blue As Bitmap
    Public IconLng45Brown As Bitmap
    Public IconLng45Green As Bitmap
    Public IconLng45Gray As Bitmap
    Public IconLng45Orange As Bitmap
    Public IconLng45Red As Bitmap
    Public IconLng45White As Bitmap
    Public IconLng45Yellow As Bitmap
    Public IconLng135Blue As Bitmap
    Public IconLng135Brown As Bitmap
    Public IconLng135Green As Bitmap
    Public IconLng135Gray As Bitmap
    Public IconLng135Orange As Bitmap
    Public IconLng135Red As Bitmap
    Public IconLng135White As Bitmap
    Public IconLng135Yellow As Bitmap
    ''' <summary>
    ''' The named-place blocks from Sunchon through Wonsan keep the same eight-colour order as the
    ''' generic symbols. Code that picks a bitmap by colour must pick it by field name, because
    ''' there is no array index.
    ''' </summary>
    Public IconSunchonBlue As Bitmap
    Public IconSunchonBrown As Bitmap
    Public IconSunchonGreen As Bitmap
    Public IconSunchonGray As Bitmap
    Public IconSunchonOrange As Bitmap
    Public IconSunchonRed As Bitmap
    Public IconSunchonWhite As Bitmap
    Public IconSunchonYellow As Bitmap
    Public IconPanghyonBlue As Bitmap
    Public IconPanghyonBrown As Bitmap
    Public IconPanghyonGreen As Bitmap
    Public IconPanghyonGray As Bitmap
    Public IconPanghyonOrange As Bitmap
    Public IconPanghyonRed As Bitmap
    Public IconPanghyonWhite As Bitmap
    Public IconPanghyonYellow As Bitmap
    Public IconKunsanBlue As Bitmap
    Public IconKunsanBrown As Bitmap
    Public IconKunsanGreen As Bitmap
    Public IconKunsanGray As Bitmap
    Public IconKunsanOrange As Bitmap
    Public IconKunsanRed As Bitmap
    Public IconKunsanWhite As Bitmap
    Public IconKunsanYellow As Bitmap
    Public IconKimpoBlue As Bitmap
    Public IconKimpoBrown As Bitmap
    Public IconKimpoGreen As Bitmap
    Public IconKimpoGray As Bitmap
    Public IconKimpoOrange As Bitmap
    Public IconKimpoRed As Bitmap
    Public IconKimpoWhite As Bitmap
    Public IconKimpoYellow As Bitmap
    Public IconOnchonBlue As Bitmap
    Public IconOnchonBrown As Bitmap
    Public IconOnchonGreen As Bitmap
    Public IconOnchonGray As Bitmap
    Public IconOnchonOrange As Bitmap
    Public IconOnchonRed As Bitmap
    Public IconOnchonWhite As Bitmap
    Public IconOnchonYellow As Bitmap
    Public IconSeoulBlue As Bitmap
    Public IconSeoulBrown As Bitmap
    Public IconSeoulGreen As Bitmap
    Public IconSeoulGray As Bitmap
    Public IconSeoulOrange As Bitmap
    Public IconSeoulRed As Bitmap
    Public IconSeoulWhite As Bitmap
    Public IconSeoulYellow As Bitmap
    Public IconToksanBlue As Bitmap
    Public IconToksanBrown As Bitmap
    Public IconToksanGreen As Bitmap
    Public IconToksanGray As Bitmap
    Public IconToksanOrange As Bitmap
    Public IconToksanRed As Bitmap
    Public IconToksanWhite As Bitmap
    Public IconToksanYellow As Bitmap
    Public IconWonsanBlue As Bitmap
    Public IconWonsanBrown As Bitmap
    Public IconWonsanGreen As Bitmap
    Public IconWonsanGray As Bitmap
    Public IconWonsanOrange As Bitmap
    Public IconWonsanRed As Bitmap
    Public IconWonsanWhite As Bitmap
    Public IconWonsanYellow As Bitmap
    ''' <summary>
    ''' The four airstrip orientations (Horz, Vert, 135, 45) are separate symbol blocks, each with
    ''' eight colour variants. Choosing an airstrip icon means choosing both an orientation block
    ''' and a colour field.
    ''' </summary>
    Public IconAstripHorzBlue As Bitmap
    Public IconAstripHorzBrown As Bitmap
    Public IconAstripHorzGreen As Bitmap
    Public IconAstripHorzGray As Bitmap
    Public IconAstripHorzOrange As Bitmap
    Public IconAstripHorzRed As Bitmap
    Public IconAstripHorzWhite As Bitmap
    Public IconAstripHorzYellow As Bitmap
    Public IconAstripVertBlue As Bitmap
    Public IconAstripVertBrown As Bitmap
    Public IconAstripVertGreen As Bitmap
    Public IconAstripVertGray As Bitmap
    Public IconAstripVertOrange As Bitmap
    Public IconAstripVertRed As Bitmap
    Public IconAstripVertWhite As Bitmap
    Public IconAstripVertYellow As Bitmap
    Public IconAstrip135Blue As Bitmap
    Public IconAstrip135Brown As Bitmap
    Public IconAstrip135Green As Bitmap
    Public IconAstrip135Gray As Bitmap
    Public IconAstrip135Orange As Bitmap
    Public IconAstrip135Red As Bitmap
    Public IconAstrip135White As Bitmap
    Public IconAstrip135Yellow As Bitmap
    Public IconAstrip45Blue As Bitmap
    Public IconAstrip45Brown As Bitmap
    Public IconAstrip45Green As Bitmap
    Public IconAstrip45Gray As Bitmap
    Public IconAstrip45Orange As Bitmap
    Public IconAstrip45Red As Bitmap
    Public IconAstrip45White As Bitmap
    Public IconAstrip45Yellow As Bitmap
    Public IconSamSiteBlue As Bitmap
    Public IconSamSiteBrown As Bitmap
    Public IconSamSiteGreen As Bitmap
    Public IconSamSiteGray As Bitmap
    Public IconSamSiteOrange As Bitmap
    Public IconSamSiteRed As Bitmap
    Public IconSamSiteWhite As Bitmap
    Public IconSamSiteYellow As Bitmap
    Public IconRadarBlue As Bitmap
    Public IconRadarBrown As Bitmap
    Public IconRadarGreen As Bitmap
    Public IconRadarGray As Bitmap
    Public IconRadarOrange As Bitmap
    Public IconRadarRed As Bitmap
    Public IconRadarWhite As Bitmap
    Public IconRadarYellow As Bitmap
    Public IconArmyBaseBlue As Bitmap
    Public IconArmyBaseBrown As Bitmap
    Public IconArmyBaseGreen As Bitmap
    Public IconArmyBaseGray As Bitmap
    Public IconArmyBaseOrange As Bitmap
    Public IconArmyBaseRed As Bitmap
    Public IconArmyBaseWhite As Bitmap
    Public IconArmyBaseYellow As Bitmap
    Public IconFixedArtBlue As Bitmap
    Public IconFixedArtBrown As Bitmap
    Public IconFixedArtGreen As Bitmap
    Public IconFixedArtGray As Bitmap
    Public IconFixedArtOrange As Bitmap
    Public IconFixedArtRed As Bitmap
    Public IconFixedArtWhite As Bitmap
    Public IconFixedArtYellow As Bitmap
    Public IconIndustryBlue As Bitmap
    Public IconIndustryBrown As Bitmap
    Public IconIndustryGreen As Bitmap
    Public IconIndustryGray As Bitmap
    Public IconIndustryOrange As Bitmap
    Public IconIndustryRed As Bitmap
    Public IconIndustryWhite As Bitmap
    Public IconIndustryYellow As Bitmap
    Public IconNuclearBlue As Bitmap
    Public IconNuclearBrown As Bitmap
    Public IconNuclearGreen As Bitmap
    Public IconNuclearGray As Bitmap
    Public IconNuclearOrange As Bitmap
    Public IconNuclearRed As Bitmap
    Public IconNuclearWhite As Bitmap
    Public IconNuclearYellow As Bitmap
    ''' <summary>
    ''' Bridges come in Vert and Horz blocks only, unlike the runway and airstrip symbols, which
    ''' also have 45 and 135 variants.
    ''' </summary>
    Public IconBridgeVertBlue As Bitmap
    Public IconBridgeVertBrown As Bitmap
    Public IconBridgeVertGreen As Bitmap
    Public IconBridgeVertGray As Bitmap
    Public IconBridgeVertOrange As Bitmap
    Public IconBridgeVertRed As Bitmap
    Public IconBridgeVertWhite As Bitmap
    Public IconBridgeVertYellow As Bitmap
    Public IconBridgeHorzBlue As Bitmap
    Public IconBridgeHorzBrown As Bitmap
    Public IconBridgeHorzGreen As Bitmap
    Public IconBridgeHorzGray As Bitmap
    Public IconBridgeHorzOrange As Bitmap
    Public IconBridgeHorzRed As Bitmap
    Public IconBridgeHorzWhite As Bitmap
    Public IconBridgeHorzYellow As Bitmap
    Public IconCCCBlue As Bitmap
    Public IconCCCBrown As Bitmap
    Public IconCCCGreen As Bitmap
    Public IconCCCGray As Bitmap
    Public IconCCCOrange As Bitmap
    Public IconCCCRed As Bitmap
    Public IconCCCWhite As Bitmap
    Public IconCCCYellow As Bitmap
    Public IconDepotBlue As Bitmap
    Public IconDepotBrown As Bitmap
    Public IconDepotGreen As Bitmap
    Public IconDepotGray As Bitmap
    Public IconDepotOrange As Bitmap
    Public IconDepotRed As Bitmap
    Public IconDepotWhite As Bitmap
    Public IconDepotYellow As Bitmap
    Public IconPortBlue As Bitmap
    Public IconPortBrown As Bitmap
    Public IconPortGreen As Bitmap
    Public IconPortGray As Bitmap
    Public IconPortOrange As Bitmap
    Public IconPortRed As Bitmap
    Public IconPortWhite As Bitmap
    Public IconPortYellow As Bitmap
    Public IconCityBlue As Bitmap
    Public IconCityBrown As Bitmap
    Public IconCityGreen As Bitmap
    Public IconCityGray As Bitmap
    Public IconCityOrange As Bitmap
    Public IconCityRed As Bitmap
    Public IconCityWhite As Bitmap
    Public IconCityYellow As Bitmap
    Public IconTownBlue As Bitmap
    Public IconTownBrown As Bitmap
    Public IconTownGreen As Bitmap
    Public IconTownGray As Bitmap
    Public IconTownOrange As Bitmap
    Public IconTownRed As Bitmap
    Public IconTownWhite As Bitmap
    Public IconTownYellow As Bitmap
    Public IconVillageBlue As Bitmap
    Public IconVillageBrown As Bitmap
    Public IconVillageGreen As Bitmap
    Public IconVillageGray As Bitmap
    Public IconVillageOrange As Bitmap
    Public IconVillageRed As Bitmap
    Public IconVillageWhite As Bitmap
    Public IconVillageYellow As Bitmap
    Public IconIntersectionBlue As Bitmap
    Public IconIntersectionBrown As Bitmap
    Public IconIntersectionGreen As Bitmap
    Public IconIntersectionGray As Bitmap
    Public IconIntersectionOrange As Bitmap
    Public IconIntersectionRed As Bitmap
    Public IconIntersectionWhite As Bitmap
    Public IconIntersectionYellow As Bitmap
    Public IconNavBeaconBlue As Bitmap
    Public IconNavBeaconBrown As Bitmap
    Public IconNavBeaconGreen As Bitmap
    Public IconNavBeaconGray As Bitmap
    Public IconNavBeaconOrange As Bitmap
    Public IconNavBeaconRed As Bitmap
    Public IconNavBeaconWhite As Bitmap
    Public IconNavBeaconYellow As Bitmap
    Public IconSquadronBlue As Bitmap
    Public IconSquadronBrown As Bitmap
    Public IconSquadronGreen As Bitmap
    Public IconSquadronGray As Bitmap
    Public IconSquadronOrange As Bitmap
    Public IconSquadronRed As Bitmap
    Public IconSquadronWhite As Bitmap
    Public IconSquadronYellow As Bitmap
    Public IconAirDefenceBlue As Bitmap
    Public IconAirDefenceBrown As Bitmap
    Public IconAirDefenceGreen As Bitmap
    Public IconAirDefenceGray As Bitmap
    Public IconAirDefenceOrange As Bitmap
    Public IconAirDefenceRed As Bitmap
    Public IconAirDefenceWhite As Bitmap
    Public IconAirDefenceYellow As Bitmap
    Public IconAirMobileBlue As Bitmap
    Public IconAirMobileBrown As Bitmap
    Public IconAirMobileGreen As Bitmap
    Public IconAirMobileGray As Bitmap
    Public IconAirMobileOrange As Bitmap
    Public IconAirMobileRed As Bitmap
    Public IconAirMobileWhite As Bitmap
    Public IconAirMobileYellow As Bitmap
    ''' <summary>
    ''' The ground-unit symbol blocks run from Armor through TowedArt, each again holding eight
    ''' colour fields in the same order.
    ''' </summary>
    Public IconArmorBlue As Bitmap
    Public IconArmorBrown As Bitmap
    Public IconArmorGreen As Bitmap
    Public IconArmorGray As Bitmap
    Public IconArmorOrange As Bitmap
    Public IconArmorRed As Bitmap
    Public IconArmorWhite As Bitmap
    Public IconArmorYellow As Bitmap
    Public IconArmorCavBlue As Bitmap
    Public IconArmorCavBrown As Bitmap
    Public IconArmorCavGreen As Bitmap
    Public IconArmorCavGray As Bitmap
    Public IconArmorCavOrange As Bitmap
    Public IconArmorCavRed As Bitmap
    Public IconArmorCavWhite As Bitmap
    Public IconArmorCavYellow As Bitmap
    Public IconEngineerBlue As Bitmap
    Public IconEngineerBrown As Bitmap
    Public IconEngineerGreen As Bitmap
    Public IconEngineerGray As Bitmap
    Public IconEngineerOrange As Bitmap
    Public IconEngineerRed As Bitmap
    Public IconEngineerWhite As Bitmap
    Public IconEngineerYellow As Bitmap
    Public IconHqBlue As Bitmap
    Public IconHqBrown As Bitmap
    Public IconHqGreen As Bitmap
    Public IconHqGray As Bitmap
    Public IconHqOrange As Bitmap
    Public IconHqRed As Bitmap
    Public IconHqWhite As Bitmap
    Public IconHqYellow As Bitmap
    Public IconInfantryBlue As Bitmap
    Public IconInfantryBrown As Bitmap
    Public IconInfantryGreen As Bitmap
    Public IconInfantryGray As Bitmap
    Public IconInfantryOrange As Bitmap
    Public IconInfantryRed As Bitmap
    Public IconInfantryWhite As Bitmap
    Public IconInfantryYellow As Bitmap
    Public IconMechInfantryBlue As Bitmap
    Public IconMechInfantryBrown As Bitmap
    Public IconMechInfantryGreen As Bitmap
    Public IconMechInfantryGray As Bitmap
    Public IconMechInfantryOrange As Bitmap
    Public IconMechInfantryRed As Bitmap
    Public IconMechInfantryWhite As Bitmap
    Public IconMechInfantryYellow As Bitmap
    Public IconMultiRocketBlue As Bitmap
    Public IconMultiRocketBrown As Bitmap
    Public IconMultiRocketGreen As Bitmap
    Public IconMultiRocketGray As Bitmap
    Public IconMultiRocketOrange As Bitmap
    Public IconMultiRocketRed As Bitmap
    Public IconMultiRocketWhite As Bitmap
    Public IconMultiRocketYellow As Bitmap
    Public IconMissileBlue As Bitmap
    Public IconMissileBrown As Bitmap
    Public IconMissileGreen As Bitmap
    Public IconMissileGray As Bitmap
    Public IconMissileOrange As Bitmap
    Public IconMissileRed As Bitmap
    Public IconMissileWhite As Bitmap
    Public IconMissileYellow As Bitmap
    Public IconSpArtBlue As Bitmap
    Public IconSpArtBrown As Bitmap
    Public IconSpArtGreen As Bitmap
    Public IconSpArtGray As Bitmap
    Public IconSpArtOrange As Bitmap
    Public IconSpArtRed As Bitmap
    Public IconSpArtWhite As Bitmap
    Public IconSpArtYellow As Bitmap
    Public IconTowedArtBlue As Bitmap
    Public IconTowedArtBrown As Bitmap
    Public IconTowedArtGreen As Bitmap
    Public IconTowedArtGray As Bitmap
    Public IconTowedArtOrange As Bitmap
    Public IconTowedArtRed As Bitmap
    Public IconTowedArtWhite As Bitmap
    Public IconTowedArtYellow As Bitmap
    ''' <summary>
    ''' The naval and support blocks, Carrier through Tanker, end the icon set. IconTankerYellow is
    ''' the last of the 424 icon fields.
    ''' </summary>
    Public IconCarrierBlue As Bitmap
    Public IconCarrierBrown As Bitmap
    Public IconCarrierGreen As Bitmap
    Public IconCarrierGray As Bitmap
    Public IconCarrierOrange As Bitmap
    Public IconCarrierRed As Bitmap
    Public IconCarrierWhite As Bitmap
    Public IconCarrierYellow As Bitmap
    Public IconCruiserBlue As Bitmap
    Public IconCruiserBrown As Bitmap
    Public IconCruiserGreen As Bitmap
    Public IconCruiserGray As Bitmap
    Public IconCruiserOrange As Bitmap
    Public IconCruiserRed As Bitmap
    Public IconCruiserWhite As Bitmap
    Public IconCruiserYellow As Bitmap
    Public IconDestroyerBlue As Bitmap
    Public IconDestroyerBrown As Bitmap
    Public IconDestroyerGreen As Bitmap
    Public IconDestroyerGray As Bitmap
    Public IconDestroyerOrange As Bitmap
    Public IconDestroyerRed As Bitmap
    Public IconDestroyerWhite As Bitmap
    Public IconDestroyerYellow As Bitmap
    Public IconFrigateBlue As Bitmap
    Public IconFrigateBrown As Bitmap
    Public IconFrigateGreen As Bitmap
    Public IconFrigateGray As Bitmap
    Public IconFrigateOrange As Bitmap
    Public IconFrigateRed As Bitmap
    Public IconFrigateWhite As Bitmap
    Public IconFrigateYellow As Bitmap
    Public IconPtBoatBlue As Bitmap
    Public IconPtBoatBrown As Bitmap
    Public IconPtBoatGreen As Bitmap
    Public IconPtBoatGray As Bitmap
    Public IconPtBoatOrange As Bitmap
    Public IconPtBoatRed As Bitmap
    Public IconPtBoatWhite As Bitmap
    Public IconPtBoatYellow As Bitmap
    Public IconSupplyBlue As Bitmap
    Public IconSupplyBrown As Bitmap
    Public IconSupplyGreen As Bitmap
    Public IconSupplyGray As Bitmap
    Public IconSupplyOrange As Bitmap
    Public IconSupplyRed As Bitmap
    Public IconSupplyWhite As Bitmap
    Public IconSupplyYellow As Bitmap
    Public IconTankerBlue As Bitmap
    Public IconTankerBrown As Bitmap
    Public IconTankerGreen As Bitmap
    Public IconTankerGray As Bitmap
    Public IconTankerOrange As Bitmap
    Public IconTankerRed As Bitmap
    Public IconTankerWhite As Bitmap
    Public IconTankerYellow As Bitmap
    Public blnRecon As Boolean
    ''' <summary>
    ''' The nine *_file Strings start as Nothing. When an unset one is joined with &amp;, it adds
    ''' nothing to a path instead of raising an error.
    ''' </summary>
    Public strPPT_file As String
    Public strLine_file As String
    Public strTarget_file As String
    Public strBoth_file As String
    Public strEWS_file As String
    Public strMFD_file As String
    Public strRadio_file As String
    Public strSystems_file As String
    Public strWeapons_file As String
    ''' <summary>
    ''' These three offsets share the Camp_NavOffsets type with CampNavOffsets. Whether assigning
    ''' one to another copies the values or shares one object depends on whether Camp_NavOffsets is
    ''' a Structure or a Class.
    ''' </summary>
    Public PopUpNavOffsets As Camp_NavOffsets
    Public HADBNavOffsets As Camp_NavOffsets
    Public TOSSNavOffsets As Camp_NavOffsets
    Public blnChart As Boolean
    ''' <summary>
    ''' ThrNr is a Short, while the row and ID fields after it are Integers. Assigning a value above
    ''' 32767 to ThrNr through CShort throws OverflowException.
    ''' </summary>
    Public ThrNr As Short
    Public intTheaterRow As Integer
    Public intTheaterID As Integer
    Public intTheaterBase As Integer
    Public intCountryRow As Integer
    Public intCountryID As Integer
    Public intAirportID As Integer
    Public strAptName As String
    Public strChartDir As String
    Public strAPTfile As String
    Public strAPTLayout As String
    ''' <summary>
    ''' strChart1 to strChart4 and intAreaRow1 to intAreaRow4 are four numbered pairs of plain
    ''' fields, not arrays, so loops over them have to name each field.
    ''' </summary>
    Public strChart1 As String
    Public strChart2 As String
    Public strChart3 As String
    Public strChart4 As String
    Public strLayoutLoc As String
    Public intAreaRow1 As Integer
    Public intAreaRow2 As Integer
    Public intAreaRow3 As Integer
    Public intAreaRow4 As Integer
    Public numTheaters As Integer
    Public numCountries As Integer
    Public numAirports As Integer
    Public numAreas As Integer
    Public TankerAdded As Boolean
    ''' <summary>
    ''' FileVersion is a Public Short, separate from the Private Integer intFileVer declared
    ''' earlier. The two are not kept in step by these declarations.
    ''' </summary>
    Public FileVersion As Short
    ''' <summary>
    ''' The theater, country, airport and area tables each have a separate Integer count field. An
    ''' unloaded table is Nothing while its count reads 0, so the table should be checked for
    ''' Nothing rather than relying on the count.
    ''' </summary>
    Public TheaterTable() As Database.DatabaseStructs.Theater
    Public CountryTable() As Country
    Public AirportTable() As Airport
    Public AreaTable() As Area
    Public intSelApt As Integer
    Public FeatureInfoTable() As FedInfo
    Public numFed As Integer
    Public SelectObj As Boolean
    '
    Public ThrDatabaseName As String
    ''' <summary>
    ''' These database entry arrays are each Nothing until loaded and are sized by the code that
    ''' fills them.
    ''' </summary>
    Public classTableEntries() As Falcon4EntityClassType
    Public SimACDefEntries() As SimACDefType
    Public DirtyDataEntries() As DirtyDataClassType
    Public FeatureEntryDataTable() As BMSUtils.F4Structs.FeatureEntry
    Public FeatureDataEntries() As FeatureClassDataType    ' note that the format of this file has changed since 4.32
    Public WeaponListDataTable() As WeaponListDataType             ' ThrDatabase
    Public IRSTDataTable() As IRDataType           ' ThrDatabase
    Public ObjectDataEntries() As ObjClassDataType ' ThrDatabase
    Public RadarDataTable() As RadarDataType       ' ThrDatabase
    Public PtHeaderDataEntries() As PtHeaderDataType
    Public RocketDataTable() As RocketClassDataType   ' ThrDatabase
    Public RwrDataTable() As RwrDataType              ' ThrDatabase
    Public SimWeaponDataEntries() As SimWeaponDataType
    Public SquadronStoresDataTable() As SquadronStoresDataType
    Public VehicleDataEntries() As VehicleClassDataType
    Public UnitDataEntries() As UnitClassDataType
    Public VisualDataTable() As VisualDataType
    Public WeaponDataEntries() As WeaponClassDataType
    ''' <summary>
    ''' RackGroupTable is a two-dimensional Integer array, so only its last dimension can be grown
    ''' with ReDim Preserve. MaxRackGroups and MaxRackObjects are separate Integers that must agree
    ''' with the bounds actually allocated.
    ''' </summary>
    Public RackGroupTable(,) As Integer
    Public RackObjectTable() As RackObject
    'variables Patch.dat
    Public blnFalconDb As Boolean
    ''' <summary>
    ''' Of the load flags after blnFalconDb, only blnVCD is Public, so it is the only one of them
    ''' visible to code outside this class.
    ''' </summary>
    Private blnCT As Boolean
    Private blnFED As Boolean
    Private blnACD As Boolean
    Private blnDDP As Boolean
    Private blnFCD As Boolean
    Private blnWLD As Boolean
    Private blnPT As Boolean
    Private blnICD As Boolean
    Private blnOCD As Boolean
    Private blnRCD As Boolean
    Private blnRKT As Boolean
    Private blnRWD As Boolean
    Private blnSWD As Boolean
    Private blnSSD As Boolean
    Public blnVCD As Boolean
    Private blnUCD As Boolean
    Private blnVSD As Boolean
    Private blnWCD As Boolean
    'variables TheaterDef.bin
    Public blnObjStr As Boolean
    Public Hardpoint As Hardpoints
    ''' <summary>
    ''' StoresList, LoadoutTable and LeadTable are unbounded arrays, and SelVeh is an Integer
    ''' defaulting to 0. That default is also the first valid array index, so 0 does not mean
    ''' nothing is selected.
    ''' </summary>
    Public StoresList() As StoresStr
    Public LoadoutTable() As Loadout
    Public LeadTable() As Lead
    Public SelVeh As Integer
    Public MaxRackGroups As Integer
    Public MaxRackObjects As Integer
    Public strBuild As String
    'Variables Falcon Strings Table
    Private StringIdxFile As String
    Private StringWchFile As String
    ''' <summary>
    ''' StringIndex is Private while StringText is Public, so outside code can reach the text array
    ''' but not the index array that sits beside it. The object index and text arrays below are both
    ''' Public.
    ''' </summary>
    Private StringIndex() As Integer
    Public StringText() As String
    'Variables Falcon Objects Table
    Private ObjectsIdxFile As String
    Private ObjectsWchFile As String
    Public ObjectsIndex() As Integer
    Public ObjectsText() As String
    ''' <summary>
    ''' DirectorOffset is a ULong, but Stream.Position and Stream.Seek take a signed Long.
    ''' Converting a value above Long.MaxValue (9,223,372,036,854,775,807) with CLng throws
    ''' OverflowException.
    ''' </summary>
    Private DirectorOffset As ULong
    Private numEmbeddedFiles As Integer
    Private EmbeddedFileInfoTabel() As EmbeddedFileInfo
    Public CampaignTable() As CampaignClassDataType
    Public ObjectiveTable() As BMSUtils.Objective
    Public ObjectiveDeltaTable() As BMSUtils.ObjectiveDeltas
    Public TeamBasicInfoTable() As TeamBasicInfo
    Public SquadInfoTable() As SquadInfo
    Public PersistantTable() As PersistantObject
    ''' <summary>
    ''' The Num*Entries counts are Private, while the tables they sit beside are Public. Outside
    ''' code can size a table only from the array's own bounds.
    ''' </summary>
    Private NumTeEntries As Integer
    Private NumCmpEntries As Integer
    Private NumObdEntries As Integer
    Private NumUniEntries As Integer
    Private NumTeaEntries As Integer
    Private NumPstEntries As Integer
    Private NumEvtEntries As Integer
    Private NumPltEntries As Integer
    Private NumCallEntries As Integer
    Private NumPolEntries As Integer
    Public PilotsTable() As Pilots
    Public CallsignTable() As Callsigns
    Public PoliticalTable() As Political
    Public UnitTable() As BMSUtils.Unit
    Public SquadronTable() As BMSUtils.Squadron
    Public FlightTable() As BMSUtils.Flight
    Public PackageTable() As BMSUtils.Package
    Public BrigadeTable() As BMSUtils.Brigade
    Public BattalionTable() As BMSUtils.Battalion
    Public TaskForceTable() As BMSUtils.TaskForce
    Public TeamTable() As BMSUtils.Team
    Public WeatherTable() As BMSUtils.F4Structs.Weather
    Public CellState() As CellState ' Used for weather
    ''' <summary>
    ''' The NR counters and Sel* fields are plain Integers defaulting to 0. That 0 is also a valid
    ''' array index, so it cannot signal that nothing is selected.
    ''' </summary>
    Public ObjNr As Integer
    Public UnitNR As Integer
    Public FlightNR As Integer
    Public SquadNR As Integer
    Public PackageNR As Integer
    Public BrigadeNR As Integer
    Public BattalionNR As Integer
    Public TaskForceNR As Integer
    Public TeamNr As Integer
    Public SelSquadNr As Integer
    Public SelSquadName As String
    Public SelFlightNr As Integer
    ''' <summary>
    ''' SelFlightID is declared as VU_ID, and its default value is whatever that type's default is
    ''' until a flight is assigned.
    ''' </summary>
    Public SelFlightID As BMSUtils.F4Structs.VU_ID
    Public SelFlightName As String
    Public SelWpt As Integer
    Public SelPackageNr As Integer
    Public SelPackageName As String
    Public SelTeam As Integer
    Public SelFlightArrStpt As Integer
    Public PPT() As PPTini
    Public blnPPTloaded As Boolean
    Public blnJstarActive As Boolean
    ''' <summary>
    ''' MouseCont is a String while TcnMouseCont is an Integer, so the two cannot be compared or
    ''' assigned to each other without conversion.
    ''' </summary>
    Private MaxJstarRange As Integer
    Private MouseCont As String
    Public AirportMap As Integer
    Private PptMap As Integer
    Public PptType As String
    Private TcnMouseCont As Integer
    Public NavOffsetStpt As Integer
    'New Points
    Public pntVIP As PointF
    Public pntVRP As PointF
    Public pntPUP As PointF
    Public pntOA1 As PointF
    Public pntOA2 As PointF
    ''' <summary>
    ''' The campaign tables and the Camp_* settings fields hold the loaded campaign's steerpoints,
    ''' pre-planned threats, lines, targets and cockpit settings.
    ''' </summary>
    Public tblCampSTPT() As Camp_STPT
    Public tblCampPPT() As Camp_PPT
    Public tblCampLine() As Camp_Line
    Public tblCampTgt() As Camp_TGT
    Public CampEWS As Camp_EWS
    Public CampMFD As Camp_MFD_Mode
    Public CampBullsEye As Camp_Bullseye
    Public CampRadio As Camp_Radio
    Public CampComm As Camp_Comm
    Public CampNavOffsets As Camp_NavOffsets
    Public CampHud As Camp_HUD
    Public CampICP As Camp_ICP
    Public CampLaser As Camp_Laser
    Public CampView As Camp_CockpitView
    Public CampOTW As Camp_OTW
    Public CampWeapons As Camp_Weapons
    Public CampAIM As Camp_FccAIM
    Public CampAGM As Camp_FccAGM
    Public CampAGB As Camp_FccAGB
    Public CampSnsr As Camp_SnsrPwr
    Public CampLightning As Camp_intLightning
    Public MissionTitle As String
    ''' <summary>
    ''' tblMissionPPT and tblMissionTgt use the same element types as tblCampPPT and tblCampTgt, so
    ''' elements can be assigned across directly. The steerpoint and line tables differ, TE_STPT
    ''' against Camp_STPT and TE_Line against Camp_Line, so they cannot be assigned directly unless
    ''' a conversion exists between those types.
    ''' </summary>
    Public tblMissionSTPT() As TE_STPT
    Public tblMissionPPT() As Camp_PPT
    Public tblMissionLine() As TE_Line
    Public tblMissionTgt() As Camp_TGT

    '// This is for moving the window to a second monitor
    Private Declare Function MoveWindow Lib "User32.dll" (ByVal hWnd As IntPtr, ByVal x As Integer, _
                                                        ByVal y As Integer, ByVal w As Integer, _
                                                        ByVal h As Integer, ByVal Repaint As Boolean) As Boolean

End Class
