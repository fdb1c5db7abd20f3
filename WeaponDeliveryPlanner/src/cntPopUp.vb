Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class cntPopUp
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblGS As Label
    Friend WithEvents lblGsVal As Label
    Friend WithEvents lblSec As Label
    Friend WithEvents lblBombTime As Label
    Friend WithEvents lblBombFallTime As Label
    Friend WithEvents lblAOD As Label
    Friend WithEvents lblSpeedExpl As System.Windows.Forms.Label
    Friend WithEvents chbShowPPTNr As System.Windows.Forms.CheckBox
    Friend WithEvents chbShowPPT As System.Windows.Forms.CheckBox

#Region "Variables"

    'General
    ''' <summary>
    ''' Setting a public field runs no code in this control. Nothing here reacts when another class
    ''' changes one of these values.
    ''' </summary>
    Public blnVersion As Boolean
    Dim strDocument As String
    Dim decOrig_TGT As FalconPoint
    Dim decOrig_IP As FalconPoint
    Public strWaypoint As String
    Public strIPpoint As String
    Dim TargetElv As Integer

    'Input selections
    Dim strBombtype As String
    'Height
    Public intClimbAngleDeg As Integer

    'Speed
    ''' <summary>
    ''' System.Math is imported unqualified in this file, and its Sin, Cos and Tan take radians, not
    ''' degrees. The Rad fields sit beside Deg fields of the same stem. A 30 degree angle is 30 × PI
    ''' / 180 ≈ 0.5236 rad.
    ''' </summary>
    Dim dblDiveAngleRad As Double

    'Load


    'Calculation values
    'Attack Heading
    Dim dblApexbrgDeg As Double
    Dim dblApexbrgRad As Double

    Dim intBombRange As Integer
    Dim intAimOffDist As Integer
    Dim intMAP As Integer
    Public intPullDownAlt As Integer
    Public dblPullHeading As Double
    Dim dblPullBrg As Double
    Dim dblClimbAngleRad As Double
    Dim dblAngleOffDeg As Double
    Dim dblAngleOffRad As Double
    Dim dblOffsetAngleDeg As Double
    Dim dblOffsetAngleRad As Double
    Dim intTurnRadius As Integer
    Dim intAtttoTgtDist As Integer
    Dim intExtraToTgt As Integer
    Dim intAtttoExtraDist As Integer

    Dim intPDPtoExtraDist As Integer
    Dim intIngressAltDist As Integer

    Dim intPDPtoTargetDist As Integer

    Dim intPupToPDP As Integer
    Dim intActionToTgt As Integer

    Dim dblOA1toTGTbrg As Double
    Dim dblOA1toTGTbrgRad As Double
    Dim dblOA2toTGTbrg As Double
    Dim dblOA2toTGTbrgRad As Double

    Dim dblExtraHedDeg As Double
    Dim dblExtraBrgDeg As Double
    Dim dblExtraBrgRad As Double

    Public intVIPtoPUPswitch As Integer

    'Screen or Print points
    Dim Map As PointF

    'TGT And IP points
    Dim AOD As PointF
    ''' <summary>
    ''' PointF is a structure, so Apex is never Nothing. Until it is assigned it reads as (0, 0),
    ''' which looks the same as a real point at the origin.
    ''' </summary>
    Dim Apex As PointF

    'Objective area 2 need OA2's to IP/TGT brg,rng
    Dim OA1 As PointF, OA2 As PointF


    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. The &amp; operator treats Nothing as
    ''' no text, but calling a member on it, such as Length, throws.
    ''' </summary>
    Dim strVIPbrg As String
    Dim strVIPrng As String
    Dim strVIPelv As String
    Dim strVIPhdg As String
    Dim strVIPnm As String

    Dim strVIP_PUPbrg As String
    Dim strVIP_PUPrng As String
    Dim strVIP_PUPelv As String
    Dim strVIP_PUPhdg As String
    Dim strVIP_PUPnm As String

    Dim strVIP_OA1rng As String
    Dim strVIP_OA1brg As String
    Dim strVIP_OA1elv As String
    Dim strVIP_OA1nm As String
    Dim strVIP_OA1hdg As String

    Dim strVIP_OA2rng As String
    Dim strVIP_OA2brg As String
    Dim strVIP_OA2elv As String
    Dim strVIP_OA2nm As String
    Dim strVIP_OA2hdg As String

    Dim strVRPbrg As String
    Dim strVRPrng As String
    Dim strVRPelv As String
    Dim strVRPhdg As String
    Dim strVRPnm As String

    Dim strVRP_PUPbrg As String
    Dim strVRP_PUPhdg As String
    Dim strVRP_PUPrng As String
    Dim strVRP_PUPnm As String
    Dim strVRP_PUPelv As String

    Dim strVRP_OA1rng As String
    Dim strVRP_OA1brg As String
    Dim strVRP_OA1elv As String
    Dim strVRP_OA1nm As String
    Dim strVRP_OA1hdg As String

    Dim strVRP_OA2rng As String
    Dim strVRP_OA2brg As String
    Dim strVRP_OA2elv As String
    Dim strVRP_OA2nm As String
    Dim strVRP_OA2hdg As String
    Dim strVRP_PullBrg As String

    Dim VIPtoPUPdist As Integer
    Dim PUPtoPulldist As Integer

    Dim intFileLenght As Integer
    Dim strSelections As String
    Public blnProfile As Boolean
    Public blnBomb As Boolean
    Public blnCampTE As Boolean
    Public strProfile As String
    Dim strVersion As String
    Public strBomb As String
    Dim blnTurn As Boolean
    Dim blnLoadedFlag As Boolean
    Public blnRef As Boolean

    Dim blnTGT As Boolean
    Dim blnIP As Boolean

#End Region


End Class
