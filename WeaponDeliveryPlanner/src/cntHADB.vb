' Declares the child controls and the working state of a WinForms user control, marked
' DesignerGenerated so the Visual Studio designer owns its control fields. The Label, Panel and
' TrackBar fields are Friend WithEvents, so event handlers in the class can bind to them through
' Handles clauses. The remaining fields hold dive, speed, heading, distance and point values.
' Public members are exposed for callers to preset, and Private members are kept for the class's
' own use. Several quantities are held in paired units (degrees and radians, nautical miles and
' feet), and changing one field of a pair leaves its partner unchanged unless both are assigned.
Option Explicit On 

Imports System.IO

Imports BMS.Math
Imports BMS.Coordinates

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class cntHADB
    Inherits System.Windows.Forms.UserControl

    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach with Handles clauses, so renaming one of these fields means
    ''' updating every Handles clause and other reference that names it.
    ''' </summary>
    Friend WithEvents lblFeet5 As System.Windows.Forms.Label
    Friend WithEvents lblFeet4 As System.Windows.Forms.Label
    Friend WithEvents lblExtraInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblTASval As System.Windows.Forms.Label
    Friend WithEvents lblTAS As System.Windows.Forms.Label
    Friend WithEvents lblAODval As System.Windows.Forms.Label
    Friend WithEvents lblAOD As System.Windows.Forms.Label
    Friend WithEvents lblBombrangeVAl As System.Windows.Forms.Label
    Friend WithEvents lblMAPVal As System.Windows.Forms.Label
    Friend WithEvents lblMAP As System.Windows.Forms.Label
    Friend WithEvents lblBombRange As System.Windows.Forms.Label
    Friend WithEvents lblWheelRadius As System.Windows.Forms.Label
    Friend WithEvents lblnm As System.Windows.Forms.Label
    Friend WithEvents lblFeet3 As System.Windows.Forms.Label
    Friend WithEvents lblFeet2 As System.Windows.Forms.Label
    Friend WithEvents lblWheelRad As System.Windows.Forms.Label
    Friend WithEvents pnlTheWheel As System.Windows.Forms.Panel
    Friend WithEvents lblFeet1 As System.Windows.Forms.Label
    Friend WithEvents lblTheWheel As System.Windows.Forms.Label
    Friend WithEvents lblWheelElv As System.Windows.Forms.Label
    Friend WithEvents lblWheelElevation As System.Windows.Forms.Label
    Friend WithEvents lblSlantRangeNm As System.Windows.Forms.Label
    Friend WithEvents lblSlantRangeFeet As System.Windows.Forms.Label
    Friend WithEvents lblSlantRange As System.Windows.Forms.Label
    Friend WithEvents lblVRPOA2wp As System.Windows.Forms.Label
    Friend WithEvents lblOA2elv As System.Windows.Forms.Label
    Friend WithEvents lblOA2rng As System.Windows.Forms.Label
    Friend WithEvents lblOA2brg As System.Windows.Forms.Label
    Friend WithEvents lblDEDoa2_52 As System.Windows.Forms.Label
    Friend WithEvents lblVRPOA1wp As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA2elv1 As System.Windows.Forms.Label
    Friend WithEvents lblOA1elv As System.Windows.Forms.Label
    Friend WithEvents pnlDEDoa2 As System.Windows.Forms.Panel
    Friend WithEvents lblDEDoa2_5 As System.Windows.Forms.Label
    Friend WithEvents lblDEDoa2_4 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA2_3 As System.Windows.Forms.Label
    Friend WithEvents lblDEDoa2_1 As System.Windows.Forms.Label
    Friend WithEvents lblOA1rng As System.Windows.Forms.Label
    Friend WithEvents lblDED_VRP_2 As System.Windows.Forms.Label
    Friend WithEvents lblVRPwp As System.Windows.Forms.Label
    Friend WithEvents pnlDEDvrp As System.Windows.Forms.Panel
    Friend WithEvents lblVRPelv As System.Windows.Forms.Label
    Friend WithEvents lblVRPbrg As System.Windows.Forms.Label
    Friend WithEvents lblVRPrng As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA1elv2 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA1elv1 As System.Windows.Forms.Label
    Friend WithEvents lblDEDTEMPelv As System.Windows.Forms.Label
    Friend WithEvents lblDEDTEMP_1 As System.Windows.Forms.Label
    Friend WithEvents lblDEDTEMPrng As System.Windows.Forms.Label
    Friend WithEvents lblDEDTEMPtbrg As System.Windows.Forms.Label
    Friend WithEvents lblOA1brg As System.Windows.Forms.Label
    Friend WithEvents lblDEDoa1_52 As System.Windows.Forms.Label
    Friend WithEvents lblDEDVRPelv1 As System.Windows.Forms.Label
    Friend WithEvents lblDEDData As System.Windows.Forms.Label
    Friend WithEvents pnlDEDData As System.Windows.Forms.Panel
    Friend WithEvents lblTargetHUDval As System.Windows.Forms.Label
    Friend WithEvents lblTargetHUD As System.Windows.Forms.Label
    Friend WithEvents pnlDEDoa1 As System.Windows.Forms.Panel
    Friend WithEvents lblDEDoa1_5 As System.Windows.Forms.Label
    Friend WithEvents lblDEDoa1_3 As System.Windows.Forms.Label
    Friend WithEvents lblDEDoa1_4 As System.Windows.Forms.Label
    Friend WithEvents lblDEDoa1_1 As System.Windows.Forms.Label
    Friend WithEvents pnlDEDvrppup As System.Windows.Forms.Panel
    Friend WithEvents lblDED_VRPPUP_2 As System.Windows.Forms.Label
    Friend WithEvents lblVRPPUPelv As System.Windows.Forms.Label
    Friend WithEvents lblVRPPUPrng As System.Windows.Forms.Label
    Friend WithEvents lblVRPPUPbrg As System.Windows.Forms.Label
    Friend WithEvents lblDEDvrppup_52 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvip_51 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvrppup_5 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvrppup_4 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvrppup_3 As System.Windows.Forms.Label
    Friend WithEvents lblVRPPUPwp As System.Windows.Forms.Label
	''' <summary>
	''' A TrackBar reports an Integer Value clamped between its Minimum and Maximum, so any zoom
	''' read from it moves in whole steps.
	''' </summary>
	Friend WithEvents trbZoom As System.Windows.Forms.TrackBar
	Friend WithEvents lblZoom As System.Windows.Forms.Label

	'******************************************** Attributes ********************************************************
	Public blnVersion As Boolean
	Private strDocument As String
	Private PicturePath As String
	''' <summary>
	''' Feet per nautical mile; multiplying a distance in nm by it gives feet, e.g. 2 nm × 6076.21 =
	''' 12152.42 ft, which VB rounds to 12152 when assigned to an Integer.
	''' </summary>
	Private Const dblNMtoFeet As Double = 6076.21

	''' <summary>
	''' Prestore values are whole-degree Integers, so an angle such as 30 is held exactly but a
	''' fractional angle cannot be stored here.
	''' </summary>
	Public intDiveAngleDeg As Integer				'pilots prestore
	''' <summary>
	''' Radian form for trigonometry, since System.Math trig functions take radians: 30 degrees × π
	''' / 180 ≈ 0.5236.
	''' </summary>
	Private dblDiveAngleRad As Double               'steering calculations
	Public intIngressCAS As Integer					'prestore
	Private intIngressTAS As Integer				'steering calculations
	Public intIngressAlt As Integer					'Prestore
	Public intCAS As Integer						'Prestore
	Private intTAS As Integer				'Release CAS TAS (stays visual)(steering only, use intCAS in bomb profile as it must show CAS)
	Private intTargetElv As Integer
	Public intReleaseHeight As Integer
	Public intTrackingTime As Integer				'Prestore
    Public intAttackHeadingDeg As Integer			'********************* Determines the final TGT location (by swinging the IP point to the left or right) 
	Private intAttackBearingDeg As Integer
	Private intApproachHeadingDeg As Integer
	Public intAngleOff As Integer					'********************* Will continue IP legg before turning to TGT heading
	Private intBombRange As Integer
	''' <summary>
	''' The VRP-to-VRPPUP distance exists in whole nautical miles (public) and in feet (private); 1
	''' nm × 6076.21 rounds to 6076 ft, and setting the public nm value alone does not change the
	''' feet field.
	''' </summary>
	Public intVRPtoVRPPUPnm As Integer
	Private intVRPtoVRPPUPfeet As Integer
	Private intGroundSpeed As Integer
	Private intHorTrackingDist As Integer
	Private intMAP As Integer
	Private intAimOffDist As Integer
	Private intVertTrackingDist As Integer
	Private intTrackPointAlt As Integer
	Private intVRPPUPelv As Integer

	''' <summary>
	''' Turn angle is kept in both degrees and radians, e.g. 90 degrees is π/2 ≈ 1.5708 rad; each
	''' field must be assigned on its own.
	''' </summary>
	Private dblTurnDeg As Double
	Private dblTurnRad As Double
	Private intTurnRadius As Integer
	''' <summary>
	''' A plain public String rather than an enumerated type, so any text can be assigned and
	''' comparisons against it depend on the exact text.
	''' </summary>
	Public strTurnDirection As String
	Private dblDiffrad As Double
	Private dblDiffDeg As Double
	Private intVRPPUPToTgt As Integer
	Private dblVRPPUPnm As Double
	Private intVRPToTgt As Integer
	Private dblVRPnm As Double
	''' <summary>
	''' Slant range in whole feet and in nautical miles; 12152 ft / 6076.21 ≈ 2.0 nm.
	''' </summary>
	Private intSlantRangeFeet As Integer
	Private dblSlantRangeNm As Double

	''' <summary>
	''' Bearing and heading are separate Doubles for the VRP, VRPPUP and ghost values, all in
	''' degrees except dblVRPBearingRad.
	''' </summary>
	Private dblVRPBearingDeg As Double
	Private dblVRPBearingRad As Double
	Private dblVRPHeadingDeg As Double
	Private dblVRPPUPBearingDeg As Double
	Private dblVRPPUPHeadingDeg As Double
	Private dblGhostHeadingDeg As Double
	Private dblGhostBearingDeg As Double
	Private intAppOldHed As Integer
	Private intAppNewHed As Integer

	''' <summary>
	''' These hold cntTOSS.STPT values; the dbl prefix does not make them Doubles.
	''' </summary>
	Private dblVRP As cntTOSS.STPT
	Private dblPUP As cntTOSS.STPT
	Private dblOA1 As cntTOSS.STPT
    Private dblOA2 As cntTOSS.STPT
    Private intFileLenght As Integer
	Private TgtPiont As cntTOSS.Coords
	Private IpPiont As cntTOSS.Coords
	Private decOrig_TGT As cntTOSS.STPT  ' origin
	Private decOrig_IP As cntTOSS.STPT  ' origin
	Private strTGT_XYZ As String
	Private strIP_XYZ As String
	''' <summary>
	''' Public coordinate strings that callers may assign, distinct from the private XYZ strings
	''' declared just above.
	''' </summary>
	Public strIPcoords As String
	Public strTargetCoords As String
    Private strSelections As String
    Public blnBomb As Boolean

    Private strWaypoint As String
	Private strIPpoint As String
	''' <summary>
	''' Boolean fields start False until assigned, and String fields such as strWaypoint start as
	''' Nothing rather than an empty string.
	''' </summary>
	Private blnLoadedFlag As Boolean
	Private blnDraw As Boolean
	''' <summary>
	''' An Integer rather than a Boolean, so this flag can hold more than two states; it starts at
	''' 0.
	''' </summary>
	Private intHedFlag As Integer
	Public strHighLow As String
	Private blnTurn As Boolean
	Private strAngleOff As String
	Private strBombtype As String
	Private blnDebug As Boolean
    Public blnCampTE As Boolean
	Private blnTGT As Boolean
    Private blnIP As Boolean

End Class
