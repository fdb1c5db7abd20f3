#Region "   Imports"

Imports WeaponDeliveryPlanner.Conversions
Imports WeaponDeliveryPlanner.Structures
Imports dbwdp.DatabaseStructs
Imports WeaponDeliveryPlanner.ConstantData
Imports BMSUtils
Imports Microsoft.Win32

Imports System.Runtime.InteropServices


Imports System.IO
Imports System.Drawing.Printing
Imports System.Xml.Serialization

Imports NETGeographicLib
Imports dbwdp

#End Region

'#**************************************** Start fclsMain ***************************************************************************************
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnChangeArea As System.Windows.Forms.Button
    Friend WithEvents lblLine_3 As System.Windows.Forms.Label
    Friend WithEvents lblLine_2 As System.Windows.Forms.Label
    Friend WithEvents lblLine_4 As System.Windows.Forms.Label
    Friend WithEvents lblLine_1 As System.Windows.Forms.Label
    Friend WithEvents btnSaveDTC As System.Windows.Forms.Button
    Friend WithEvents btnMeasure As System.Windows.Forms.Button
    Friend WithEvents lblPoint1 As System.Windows.Forms.Label
    Friend WithEvents lblPoint2 As System.Windows.Forms.Label
    Friend WithEvents lblCoords2 As System.Windows.Forms.Label
    Friend WithEvents lblCoords1 As System.Windows.Forms.Label
    Friend WithEvents lblTrackDist As System.Windows.Forms.Label
    Friend WithEvents chbWhiteMap As System.Windows.Forms.CheckBox
    Friend WithEvents chbBullsEye As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal. Setting it outside Minimum to Maximum throws
    ''' ArgumentOutOfRangeException rather than clamping.
    ''' </summary>
    Friend WithEvents numTrkDist As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSaveBullseye As System.Windows.Forms.Button
    Friend WithEvents chbExtraLines As System.Windows.Forms.CheckBox
    Friend WithEvents chbGrid As System.Windows.Forms.CheckBox
    Friend WithEvents chbApt As System.Windows.Forms.CheckBox
    Friend WithEvents chbAptName As System.Windows.Forms.CheckBox
    Friend WithEvents chbPPT_Nr As System.Windows.Forms.CheckBox
    Friend WithEvents chbPPT As System.Windows.Forms.CheckBox
    Friend WithEvents chbSTPT_Nr As System.Windows.Forms.CheckBox
    Friend WithEvents chbSTPT As System.Windows.Forms.CheckBox
    Friend WithEvents chbTrkDist As System.Windows.Forms.CheckBox
    Friend WithEvents chbLine As System.Windows.Forms.CheckBox
    Friend WithEvents grpSAM As System.Windows.Forms.GroupBox
    Friend WithEvents chbSA6 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA2 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA4 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA5 As System.Windows.Forms.CheckBox
    Friend WithEvents btnAutoPPT As System.Windows.Forms.Button
    Friend WithEvents chbTankers As System.Windows.Forms.CheckBox
    Friend WithEvents btnClearPPT As System.Windows.Forms.Button
    Friend WithEvents chbIcao As System.Windows.Forms.CheckBox
    Friend WithEvents chbIata As System.Windows.Forms.CheckBox
    Friend WithEvents chbMission As System.Windows.Forms.CheckBox
    Friend WithEvents chbCallsign As System.Windows.Forms.CheckBox
    Friend WithEvents chbNike As System.Windows.Forms.CheckBox
    Friend WithEvents tsbCoordinationCard As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuCoordinationCard As System.Windows.Forms.MenuItem
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents mnuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents grpControl As System.Windows.Forms.GroupBox
    Friend WithEvents lsbTanker As System.Windows.Forms.ListBox
    Friend WithEvents btnClearLines As System.Windows.Forms.Button
    Friend WithEvents chbHawk As System.Windows.Forms.CheckBox
    Friend WithEvents chbNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chbElm4 As System.Windows.Forms.CheckBox
    Friend WithEvents chbElm3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbElm2 As System.Windows.Forms.CheckBox
    Friend WithEvents chbElm1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblBullseye As System.Windows.Forms.Label
    Friend WithEvents chbShowBullsEyeCursor As System.Windows.Forms.CheckBox
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenMission As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFileSep2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The recent-file menu has ten fixed items: mnuRecent0 to mnuRecent4 here and mnuRecent5 to
    ''' mnuRecent9 further down.
    ''' </summary>
    Friend WithEvents mnuRecent0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents chbPreventEnlarge As System.Windows.Forms.CheckBox
    Friend WithEvents tsbMissionBrief As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuBriefing As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAtoTgtList As System.Windows.Forms.MenuItem
    Friend WithEvents lblElv As System.Windows.Forms.Label
    Friend WithEvents chbTranspartent As System.Windows.Forms.CheckBox
    Friend WithEvents lblTextColor As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedItem is Nothing and SelectedIndex is -1 until an entry is chosen.
    ''' </summary>
    Friend WithEvents cboTextColor As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The tray icon stays in the notification area until Visible is set to False or it is
    ''' disposed. A process that ends without either leaves a dead icon until the mouse passes over
    ''' it.
    ''' </summary>
    Friend WithEvents trayicon As System.Windows.Forms.NotifyIcon
    Friend WithEvents chbSA12 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent9 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' DoWork of a BackgroundWorker runs on a thread-pool thread, so its handler must not read or
    ''' change the controls of this form. ProgressChanged and RunWorkerCompleted come back on the UI
    ''' thread when the worker was started from it. Calling RunWorkerAsync while IsBusy is True
    ''' throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents bgwCreateNewHDR As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblVar As System.Windows.Forms.Label
    ''' <summary>
    ''' The same thread rules as for bgwCreateNewHDR apply to this worker.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnRedoIntel As System.Windows.Forms.Button
    Friend WithEvents tabSAMs As System.Windows.Forms.TabControl
    Friend WithEvents tabOpfor As System.Windows.Forms.TabPage
    Friend WithEvents tabNato As System.Windows.Forms.TabPage
    Friend WithEvents chbRoland As System.Windows.Forms.CheckBox
    Friend WithEvents chbCrotale As System.Windows.Forms.CheckBox

#Region "   Variables"

#Region "   Global Public variables"
    Public TITLE As String
    Public WdpVersion As String
    Public WdpVerShort As String
    Public WdpBuild As String
    Public FalconVersion As String
    Public Ver As String
    Public MajorPart As Integer
    Public MinorPart As Integer
    Public Build As Integer
    Public WriteBuild As String
    Public FalconVer As FalconType
    Public FoundKeyName As String       'Used to select procedure for WriteMissionFile based on FalconVersion
    Dim PilotName As String
    Dim PilotCallsign As String
    Dim AutoLoadLastMission As Boolean  'Used for Debugging

    'Display, Size and Location
    Public Screen As String              'My.Computer.Screen.WorkingArea.Width
    ''' <summary>
    ''' The Screen field above is a String, so inside this class Screen no longer means
    ''' System.Windows.Forms.Screen. Reading the display bounds needs the full type name.
    ''' </summary>
    Dim StartLoc As Point                'Starting location of the Form
    Dim blnSaveLoc As Boolean            'Allow changes in location to be saved on exiting the program
    Public Side As Integer                       'Green (Blue) or Red Team
    Dim StartupSide As Integer             'The side the form will start with if marked in WdpSetup.ini
    Public blnToolTips As Boolean
    Public blnKneeUpdater As Boolean               'used for KneeBoardUpdater.exe
    Public blnHelios As Boolean         'Helios: Do not hardcode the installation path

    'Recent Campaingfile list.
#End Region

#Region "   Map Information"

    ''' <summary>
    ''' A Bitmap holds an unmanaged GDI+ image. Replacing one of these fields without disposing the
    ''' old image keeps it alive until finalization. A Bitmap opened from a file keeps that file
    ''' locked until disposed.
    ''' </summary>
    Public bitThrMap As Bitmap         'Saved image used to Undo changes
    Public bitThrMapWhite As Bitmap    'Saved image used to Undo changes
    Dim bitRuler As Bitmap             'Used with Measure button

    Dim bitBackup As Bitmap           'Saved image used for copying

    Public ZoomCorrection As Double         'Used to correct ImageLocation when ZoomMap is active for the first time after loading a new image.
    Public ScreenWidth As Integer           'Work around illegal screen distance ( 2048 instead of 200) 
    ''' <summary>
    ''' CurPos, CurFeet and FixFeet share the PointF rule: unset they read as (0,0), in Single
    ''' precision.
    ''' </summary>
    Public CurPos As PointF
    Public CurFeet As PointF
    Public FixFeet As PointF
    Public FixElv As Single
    Public intLine As Integer               'Used in sorting LineList    

#End Region

#Region " Files"
    Dim strWDPName As String
    Public CurrentCard As Integer
    ''' <summary>
    ''' PrintPage is raised once per page until a handler leaves e.HasMorePages False. The event
    ''' carries no page number, so any page counter the handler uses has to be reset before each
    ''' Print call.
    ''' </summary>
    Friend WithEvents pdoc As New System.Drawing.Printing.PrintDocument

    Public AtoExp As Boolean

    'Control File locations
    Public blnThrFound As Boolean
    Public blnAllowThrChange As Boolean

    ''' <summary>
    ''' These path strings start as Nothing, not empty. Path.Combine throws ArgumentNullException
    ''' when given Nothing, so a path used before it is filled fails there.
    ''' </summary>
    Public campaigndir As String
    Public terraindir As String
    Public artdir As String
    Public moviedir As String
    Public objectdir As String
    Public threeddatadir As String
    Public sounddir As String
    Public simdatadir As String
    Public DefaultObjectdir As String   'When mission is loaded with custom theater, objectdir is overridden with a custom objectdir

    ''' <summary>
    ''' DefaultObjectdir, prevObjectdir and the DefObjDir field below are three separate strings.
    ''' Setting one leaves the others as they were.
    ''' </summary>
    Public prevObjectdir As String   'When mission is loaded with custom theater, objectdir is overridden with a custom objectdir

    Public PptPath As String
    Public DataCardPath As String
    Public blnSetupFile As Boolean
    Dim strPaperName As String
    Public blnSavePicSize As Boolean

    Public CurTheater As String
    ''' <summary>
    ''' Theater is also the name of the type that TheaterTable holds. In expressions inside this
    ''' class the bare name means this String field.
    ''' </summary>
    Public Theater As String

    'Code to find wrong theatername
    Dim StupidCount As Integer

    Public DefObjDir As String
    ' These are to be found in the Falcon4.CFG file

    Public intLead As Integer
    Public intWing1 As Integer
    Public intElement As Integer
    Public intWing4 As Integer

    Public TeFile As String
    Public strLastTeFile As String
    Public strLastCampFile As String

    Public intFileVer As Integer
    Public intObjFileVer As Integer

    Public blnMissionLoaded As Boolean

    Public CamTeTrn As Integer

#Region "       WdpSetup.ini Declarations"

    Public blnBackupIniLoaded As Boolean

    'Bearing modulated by heading
    'M is what's used to calculate vertical distance to touchdown
    'OUT is what's used to calculate the slope angle to touchdown from Outer Marker if OUT = GS

    'Fields
    '    STA = number of ILS station
    '    CHAN = channel of localizer
    '    OUT = glideslope angle
    '    M = distance from Touchdown

    Dim strProgram As String
    Public strSelectionFlag As String
    Dim blnPopUpFlag As Boolean
    Dim blnHADBFlag As Boolean

#End Region

    Public blnLoaded As Boolean
    Public blnLoadedSetup As Boolean

    Public blnCloseAfterTimer As Boolean                     'MisCellaneous Variables
    ''' <summary>
    ''' Both names are Boolean under the shared As clause and start False.
    ''' </summary>
    Public blnSelectingFlight, blnGotMagVar As Boolean

    Dim MagVarFile As String
    'magvar array
#End Region

    
#Region "   Terrain database"
    Public terrainDB As BMSUtils.BMSUtils.Terrain.TerrainDB
    Public terrainLoaded As Boolean
    Public HeightmapFile As String
    Public WaterHeightmapFile As String
    Public ForestmapFile As String
    Public NewTerrainElvLoaded As Boolean
    Public NewWaterHeightMap As Boolean
    Public NewForestMap As Boolean

    Private TextureBinLoaded As Boolean
    Private TextureSets As Integer
    Private TextureTiles As Integer
    Public textureSet() As TextSet
    ''' <summary>
    ''' tileSet and g_sTileSet further down are separate fields. A value written to one is not seen
    ''' through the other.
    ''' </summary>
    Public tileSet As String

    'Defaults

    ''' <summary>
    ''' In decimal degrees the positions in these comments are 38.5067 N (38 + 30/60 + 24/3600) and
    ''' 127.4175 E (127 + 25/60 + 3/3600).
    ''' </summary>
    Public FALCON_ORIGIN_LAT As Double                  '38 deg 30' 24" N
    Public FALCON_ORIGIN_LONG As Double                 '127 deg 25'  3" E

    Public HEIGHTMAP_SAMPLES_UINT As UInteger           'max sample array offset for heightmap
    ''' <summary>
    ''' Both lines describe the same max sample offset, here as Single and above as UInteger. Single
    ''' holds whole numbers exactly only up to 16,777,216, so 16,777,217 stored in it comes back as
    ''' 16,777,216.
    ''' </summary>
    Public HEIGHTMAP_SAMPLES As Single                  'max sample array offset for heightmap
    ''' <summary>
    ''' UInteger tops out at 4,294,967,295, and 65,536 x 65,536 is already one past it. Under the
    ''' default checked arithmetic an overflowing product or a negative result throws
    ''' OverflowException rather than wrapping.
    ''' </summary>
    Public HEIGHTMAP_TOTAL_SAMPLES As UInteger          'total array samples per elevation data
    Public THEATER_SIZE_KM As Single                    'total theater grid size in km
    ''' <summary>
    ''' Meters are the kilometer size times 1,000, so a 1,024 km theater is 1,024,000 m. At that
    ''' size a Single steps in 0.0625 m, so finer fractions are lost.
    ''' </summary>
    Public THEATER_SIZE_M As Single                     'total theater grid size in meter
    Public GRID_TO_KM As Single                         'conversion factor grid to km
    ''' <summary>
    ''' As factors for opposite directions, KM_TO_GRID and GRID_TO_KM multiply to 1; a factor of 4
    ''' pairs with 0.25. Reciprocals such as 1/3 are not exact in Single, so a grid to km to grid
    ''' round trip can drift in the last digit.
    ''' </summary>
    Public KM_TO_GRID As Single                         'conversion factor km to grid

    ''' <summary>
    ''' Meta data to project the lat/lon coordinates
    ''' </summary>
    ''' <remarks></remarks>
    Public TransverseMercatorMeta As F4Structs.TransverseMercatorMeta

#End Region
    Public AptInTheater As Integer
    Dim strPaper As String

    Dim Point1, Point2 As PointF


    'Used to set locations of maps or mission specific ABs, Frontier Airbases and Tankers AB
    Public MapName As String


    '///////////////////////////////////////////////////////////////////////////////////////' 
    'These values are depending on IFF_INTERROGATION_DELTA the lower is more detailed it can get.
    '///////////////////////////////////////////////////////////////////////////////////////' 

    '///////////////////////////////////////////////////////////////////////////////////////' 
    'These values are set in T_CmsflightSim	and are depending on the IFF_INTERROGATION_DELTA
    'see F4Thread.h 	(IFF interrogation time is set to minimum 1.0 sec)
    '			SetEvent (IFF_TIMER_EVENT, IFF_timerProc, F4URandomFloat(IFF_INTERROGATION_DELTA));
    'PosEvents	= ((IFF_MAX_INTG_RANGE_NM * NM_TO_FT) / Sqr(IFF_Interogation_Time * Dist_Per_Sec)) + 1;
    ' gives IFF_POS_EVENTS	               	162
    'TimeEvents = IFF_MAX_INTG_RANGE_NM / (IFF_Interogation_Time * 0.5) * 6 		'note: Dist_Per_Sec * Knots(270) * NM_TO_FT / 60.0f;
    ' gives IFF_TIME_EVENTS		20
    'EventTime = (IFF_MAX_INTG_RANGE_NM *6) / TimeEvents	
    'EventDist = (IFF_MAX_INTG_RANGE_NM* NM_TO_FT) / PosEvents
    'type := (time < EventTime) + TYPE_SHARED_MEM * 2 * (pos < EventDist);

    'from: F4EnterCriticalSection(&IFFCritSect); does the IFF_MODE "work"

    '/////////////////////////////////////////////////////////////////////////////////////////'
    'if it's 0 the event should not issue a new event or internal update because the mode is off
    'static uint8_t *IFF_MODE = NULL;  

    '/////////////////////////////////////////////////////////////////////////////////////////'
    ' see: F4Comms.cpp 	outendif < UpdateStrings
    'InRange = IFFGndMatrix[IFFnum][targetNum];	''IFFGndMatrix[num_iff][campaign.MaxUnits()];
    'if (!InRange && targetNum >= ANYAIRCRAFT && targetNum <= LASTAIRCRAFT)
    '	InRange = IFFPackageMatrix[IFFnum][targetNum];				''uint8_t *IFFPackageMatrix[MAX_UNITS][MAX_NON_UNITS]; // One for non-units
    'if (!InRange)
    '	InRange = IFFBroadMatrix[IFFnum][targetNum];
    '   	''uint8_t IFFBroadMatrix[MAX_UNITS][MAX_BROADCAST_NUMS];
    'if (!InRange && data.iffPosDirection < NUM_POSDIR)		''		NUM_POSDIR,		// 4 
    '	InRange = IFFSpecificMatrix[data.iffInterrogator][data.iffPosDirection];
    '   	''uint8_t IFFSpecificMatrix[NUM_POSDIR][NUM_POSDIR]; // This matrix allows fast look up for azimuth, good for jammers
    '     */
    '    InRange = 1;		    // DON'T USE IFF BROAD MATRIX ON LOWER CPUS


    'IFF	                //Can be set at start of mission (default is ON?)
    'IFF BULLS EYE			Set via ININ DTC
    'IFF IS_SUSPECT:
    '{
    '    MSG: FS_FLIGHT, "Here are these Suspect units.\n"
    '    IFF_BULLS_EYE: set in the sequence files for an STPT
    '---------------------------------------------------------------------------------------
    '          IFF_Panel: IFF is a 2 digit number formatted like: "%02d"
    '---------------------------------------------------------------------------------------
    Private blnGotIntel As Boolean

    ''' <summary>
    ''' Each nmbOf count is a separate Integer, and no declaration ties it to the length of any
    ''' table. A ReDim of a table leaves its count unchanged.
    ''' </summary>
    Public nmbOfPPT As Integer
    Public nmbOfCheatPPTNoSpot As Integer
    Public nmbOfCheatPPTOnMove As Integer
    Public nmbOfCheatPPTInActive As Integer
    Public nmbOfSamNoRadar As Integer
    Public nmbOfSamOwnSide As Integer
    Public nmbOfEnemySearchRadar As Integer
    Public nmbOfFriendlySearchRadar As Integer
    'added to have a unique idx when selecting more than one POI
    Public tblTankerTrack() As Tanker
    Public tblAwacsTrack() As Tanker
    Public tblJSTARTrack() As Tanker
    Public TankerNR As Integer
    Public AwacsNR As Integer
    Public JstarNR As Integer

#Region "       Map Colors"


    Public IconsBlue() As IconIDs
    Public IconsBrown() As IconIDs
    Public IconsGreen() As IconIDs
    Public IconsGray() As IconIDs
    Public IconsOrange() As IconIDs
    Public IconsRed() As IconIDs
    Public IconsWhite() As IconIDs
    Public IconsYellow() As IconIDs

    ''' <summary>
    ''' Each unit kind has eight bitmaps in the same color order: Blue, Brown, Green, Gray, Orange,
    ''' Red, White, Yellow. This matches the IconsBlue to IconsYellow arrays, so a new kind or color
    ''' needs a field in every group.
    ''' </summary>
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

#End Region

#Region "       Database"
    Public blnRecon As Boolean

    Public PopUpNavOffsets As Camp_NavOffsets
    Public HADBNavOffsets As Camp_NavOffsets
    Public TOSSNavOffsets As Camp_NavOffsets

    Public Moderator As Boolean
    Public ReadXml As Boolean

    Public blnChart As Boolean        'Used to control writing locations to database

    ' Variables linking area's to theaters and contries and concerning the new database
    Public ThrNr As Short
    Public intTheaterRow As Integer         'Control read from databaase
    Public intTheaterID As Integer          'Used as link from Theater to other Tables
    Public intTheaterBase As Integer
    Public intCountryRow As Integer         'Control read from databaase
    Public intCountryID As Integer          'Used as link from Theater to other Tables
    Public intAirportID As Integer          'Used as link from Theater to other Tables
    Public strAptName As String             'Name of an Airport to check for

    ' Variables linking art files to areas

    Public strChartDir As String
    Public strAPTfile As String
    Public strAPTLayout As String
    Public strParkingChart1 As String
    Public strParkingChart2 As String
    Public strParkingChart3 As String
    Public strParkingChart4 As String
    Public strLayoutLoc As String
    Public strParkingLoc1 As String
    Public strParkingLoc2 As String
    Public strParkingLoc3 As String
    Public strParkingLoc4 As String

    Public intAreaRow1 As Integer
    Public intAreaRow2 As Integer
    Public intAreaRow3 As Integer
    Public intAreaRow4 As Integer

    Public numTheaters As Integer           ' Control read of database
    Public numCountries As Integer          'Control read of database
    Public numAirports As Integer           'Control read of database
    Public numAreas As Integer              'Control read of database

    Public TankerAdded As Boolean

    ''' <summary>
    ''' As Short this holds -32,768 to 32,767. Assigning a larger Integer, for example from
    ''' intFileVer, throws OverflowException.
    ''' </summary>
    Public FileVersion As Short

    ' Array to hold data about theaters
    Public TheaterTable() As DatabaseStructs.Theater
    Public CountryTable() As DatabaseStructs.Country
    Public AirportTable() As DatabaseStructs.Airport
    Public AreaTable() As DatabaseStructs.Area

    Public intSelApt As Integer             'Selected Apt from DTC... Not needed to be global

    'Needed for Feautres
    Public FeatureInfoTable() As FedInfo
    Public SelectObj As Boolean

    Public ThrDatabaseName As String 'Variable to recall the last used DatabaseName

    'Variables needed to Build the fDBErrorForm

    Dim blnReadFromXml As Boolean           'Needed to shift Errormessages to the correct databasetable

    'Needed to extracts structures and file locations from Falcon 4 database

    Public classTableEntries() As F4Structs.Falcon4EntityClassType

    'motorized
    Public SimACDefEntries() As F4Structs.SimACDefType

    'fire_and_forget
    Public DirtyDataEntries() As F4Structs.DirtyDataClassType

    ''' <summary>
    ''' These database tables start as Nothing until a read fills them. Code that can run before the
    ''' database is loaded has to test for Nothing first.
    ''' </summary>
    Public FeatureEntryDataTable() As F4Structs.FeatureEntry

    Public FeatureDataEntries() As F4Structs.FeatureClassDataType

    Public WeaponListDataTable() As F4Structs.WeaponListDataType

    Public IRSTDataTable() As F4Structs.IRDataType

    Public ObjectDataEntries() As F4Structs.ObjClassDataType

    Public RadarDataTable() As F4Structs.RadarDataType

    'pilots
    Public PtDataEntriesExtended() As F4Structs.PtDataTypeExtended
    Public PtHeaderDataEntries() As F4Structs.PtHeaderDataType

    Public RocketDataTable() As F4Structs.RocketClassDataType

    Public RwrDataTable() As F4Structs.RwrDataType

    'guided_rocket
    Public SimWeaponDataEntries() As F4Structs.SimWeaponDataType

    Public SquadronStoresDataTable() As F4Structs.SquadronStoresDataType

    Public VehicleDataEntries() As F4Structs.VehicleClassDataType

    Public UnitDataEntries() As F4Structs.UnitClassDataType

    Public VisualDataTable() As F4Structs.VisualDataType

    Public WeaponDataEntries() As F4Structs.WeaponClassDataType

    Public HDRTable As F4Structs.HDR

    ''' <summary>
    ''' List of Aircraft entries in the campaingfile
    ''' </summary>
    ''' <remarks></remarks>
    Dim arrAcList() As String

    ''' <summary>
    ''' Complete list for all required rack information
    ''' </summary>
    ''' <remarks>Provides a cached read only information of all needed racks</remarks>
    Public BmsRackDataTable As F4Structs.BMSRacks


    'Variables to hold the filename and location of the Falcon 4 Database
    Public blnFalconDb As Boolean           'Variable so program can easily break script when database is not found

    'Shared Variables for use in extracting Database

    'Variable to set writing of database to verion by Object.lst or objects.txt


    'Vehicle Variables

    Public Hardpoint As Hardpoints                                              'Structure
    Public SelVeh As Integer
    Public MaxRackGroups As Integer
    Public MaxRackObjects As Integer


    'This variables are needed to read Strings for "Objectivedata"

    Private StringIdxFile As String
    Private StringWchFile As String
    Public StringText() As String              'Array to hold the String text

    'This variables are needed to read Strings for "Objectivedata"

    Private ObjectsIdxFile As String
    Private ObjectsWchFile As String
    Public ObjectsIndex() As Integer            'Array holds the locations of the stringtexts
    Public ObjectsText() As String              'Array to hold the String text ("types" of objects)

    ''' <summary>
    ''' FileStream positions are Long. Converting a ULong above 9,223,372,036,854,775,807 to Long
    ''' throws OverflowException.
    ''' </summary>
    Private DirectorOffset As ULong             'used for readin locations objectiveinfo extracted
    Private numEmbeddedFiles As Integer         'used for readin locations objectiveinfo extracted

#End Region

#Region "   Campaignfile"

    Dim NumTeEntries As Integer
    Dim NumCmpEntries As Integer
    Dim NumObdEntries As Integer
    Dim NumUniEntries As Integer
    Dim NumTeaEntries As Integer           'Number of Teams in database
    Dim NumPstEntries As Integer
    Dim NumEvtEntries As Integer
    Dim NumPltEntries As Integer           'Number of Pilots in database
    Dim NumCallEntries As Integer          'Number of Callsigns in database
    Dim NumPolEntries As Integer           'Number of Political entries in database

    ' Variables to keep track of selected items

    Public SquadronTable() As BMSUtils.Squadron
    Public FlightTable() As BMSUtils.Flight
    Public PackageTable() As BMSUtils.Package
    Public BrigadeTable() As BMSUtils.Brigade
    Public BattalionTable() As BMSUtils.Battalion
    Public TaskForceTable() As BMSUtils.TaskForce
    Public TeamTable() As BMSUtils.Team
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
    Public SelFlightID As F4Structs.VU_ID
    Public SelFlightName As String
    Public SelWpt As Integer
    Public SelPackageNr As Integer
    Public SelPackageName As String
    Public SelTeam As Integer
    Public SelFlightArrStpt As Integer
    Public SelFlightAltnStpt As Integer

#End Region

#Region "       PPTloader"
#End Region

#Region "       FMAP Declarations"

    'Vers is used to control version of FMAP that will be created from scratch
    Public WeatherFile As String
    Public WxFmapFile As String

    Public CellState() As F4Structs.CellState     'used to hold the data from FMap

#End Region

#Region "WxMap version1"
    Private WxMapfName As String
    Dim WxFileVersion As Integer

#End Region
#Region "WxMap version2"
    'Uses these for ini values:
    Private fMapAutoUpdate() As String
    Dim TheaterSizeX As Integer            'In pixels (2048 for korea)
    Dim TheaterSizeY As Integer            'In pixels (2048 for korea)
    ''' <summary>
    ''' Inside this class Year, Month and Day name these fields, hiding the Microsoft.VisualBasic
    ''' date functions of the same names. Reach those as DateAndTime.Year and so on.
    ''' </summary>
    Public Year As Integer                 'Datum vandaag
    Public Month As Integer
    Public Day As Integer
    Public TheaterXCells As Integer        'In cells (300 voor korea)
    Public TheaterYCells As Integer        'In cells (300 voor korea)

    Private XCELLSLarge As Integer
    Private YCELLSLarge As Integer

    'Cloud Base	is part of the first four bytes of the weather map structure.
    'Deck top, 	is part of the first four bytes of the weather map structure.
    'Cloud size 	is part of the first four bytes of the weather map structure.
    'Cloud density	is part of the first four bytes of the weather map structure.
    'Cloud type	is part of the first four bytes of the weather map structure.
    'Has tower cumulus flag	is part of the first four bytes of the weather map structure.
    'Has shower cumulus flag	is part of the first four bytes of the weather map structure.
    'Cloud visibility	is part of the first four bytes of the weather map structure.
    'Temperature	  The temperature that the live maps are set for is 50 degrees Fahrenheit.
    'Pressure	 is a constant set by the live maps at 758 inches mercury.
    'Hazeiness	is constant value set by the live maps.
    'Wind direction and speed	is constant system wide value.


    Private Map_Wind_Heading As Integer  'Tmp value Today
    Private Map_Wind_Speed As Single    'Tmp value = Today
    Private Map_StratusZ_Fair As Integer
    Private Map_StratusZ_Incl As Integer

    'TheaterLarge has its own default values: CO ppm ?? (other than STLMAX in FCC.lst file)

#Region "       ConfigDataType weather fields"

#End Region

#End Region

#Region "   ActiveFlight"

    Public blnJstarActive As Boolean
    Dim MouseCont As String
    Public AirportMap As Integer            ' Used to set AirportMap 

    Dim PptMap As Integer
    Public PptType As String                ' Set to display STPT's or IPs

    Dim TcnMouseCont As Integer

    Public NavOffsetStpt As Integer

    ' Variables for holding location of TGT, IP and POP UP point when making a line on the map
    Public pntVIP As PointF
    ''' <summary>
    ''' PointF holds Single coordinates, and an unset PointF equals PointF.Empty at (0,0). An
    ''' unassigned point cannot be told apart from one placed at the origin.
    ''' </summary>
    Public pntVRP As PointF
    Public pntPUP As PointF
    Public pntOA1 As PointF
    Public pntOA2 As PointF
#End Region

#Region "   New Database"

    Private g_bUseXmlDatabase As Boolean

    'Set values for processing objectiveinfo data
    Private g_sTileSet As String
    Private g_nObjectiveDataReadMode As Integer

    Public g_bEnableNewTerrain As Boolean


#End Region

#Region "   Campaign/BMS Theater"
    Public CampEWS As Camp_EWS
    Public CampMFD As Camp_MFD_Mode
    Public CampBullsEye As Camp_Bullseye
    Public CampRadio As Camp_Radio
    Public CampComm As Camp_Comm
    Public CampNavOffsets As Camp_NavOffsets
    Public CampHud As Camp_HUD
    Public CampICP As Camp_ICP
    Public CampIff As Camp_IFF
    Public CampLaser As Camp_Laser
    Public CampView As Camp_CockpitView
    Public CampOTW As Camp_OTW
    Public CampWeapons As Camp_Weapons
    Public CampHarm As Camp_Harm
    Public CampAIM As Camp_FccAIM
    Public CampAGM As Camp_FccAGM
    Public CampAGB As Camp_FccAGB
    Public CampSnsr As Camp_SnsrPwr
    Public CampLightning As Camp_intLighting
#End Region

#Region "   Mission/TE Theater"
    Public MissionTitle As String

#End Region

    ''' <summary>
    ''' The tray menu and its items are WithEvents, so their Click handlers follow whatever object
    ''' is assigned to these fields.
    ''' </summary>
    Dim WithEvents m_TrayMenu As New System.Windows.Forms.ContextMenuStrip
    Dim WithEvents mnuTrayDisplayForm As System.Windows.Forms.ToolStripMenuItem
    Dim WithEvents mnuTrayLoc As System.Windows.Forms.ToolStripMenuItem
    Dim WithEvents mnuTraySep1 As System.Windows.Forms.ToolStripSeparator
    Dim WithEvents mnuTrayExit As System.Windows.Forms.ToolStripMenuItem

#End Region

End Class
'#**************************************** End fclsMain *****************************************************************************************
