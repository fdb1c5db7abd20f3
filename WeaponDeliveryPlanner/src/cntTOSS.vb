' Declares a Windows Forms user control class, marked Partial and designer-generated, that holds
' state only: one label, public and private Integer, Double, String and Boolean fields, and
' several STPT values. Fields start at their language defaults: numbers at 0, Booleans at False
' and Strings at Nothing.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class cntTOSS
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to this label's events through Handles clauses, and assigning
    ''' a new Label to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents lblBombrangeNmVal As Windows.Forms.Label

    Private PicturePath As String
    ''' <summary>
    ''' Being a Public field rather than a property, other code can set it directly, and the
    ''' assignment runs no code, so nothing in the control reacts when it changes.
    ''' </summary>
    Public blnVersion As Boolean ' Old/Normal version

    ''' <summary>
    ''' Like every String field here, this one holds Nothing until it is assigned, so reading a
    ''' member such as Length before then raises NullReferenceException.
    ''' </summary>
    Public strDocument As String
    Public intDiveAngleDeg As Integer
    ''' <summary>
    ''' Because the field is Integer, a fractional angle is rounded when it is stored, with halves
    ''' going to the even neighbour: 30.4 becomes 30, 30.5 becomes 30 and 31.5 becomes 32.
    ''' </summary>
    Public intReleaseAngleDeg As Integer ' Angle in Degrees
    ''' <summary>
    ''' Holds radians while intReleaseAngleDeg holds degrees; ChangeRelAngle sets both. For example,
    ''' 30 degrees is about 0.5236 rad.
    ''' </summary>
    Private dblReleaseAngleRad As Double ' Angle in Rad
    Public intReleaseCAS As Integer
    ''' <summary>
    ''' Unlike the Public intReleaseCAS, this field is Private, so only the class itself can set it.
    ''' It starts at 0.
    ''' </summary>
    Private intReleaseTAS As Integer
    Public intReleaseHeight As Integer
    Public intIngressHeight As Integer
    'Integers for Ingress
    Private intIngressTAS As Integer
    Public intIngressCAS As Integer

    Public intPullingGs As Integer
    Public strTurn As String
    Private intPulldeg As Integer
    ''' <summary>
    ''' Declared as Double, so it keeps a fractional value, unlike the Integer intPulldeg beside it.
    ''' </summary>
    Private dblPullrad As Double

    Private intBombRange As Integer
    Private strBombType As String
    Private intAimOffDist As Integer
    Public intAngleOff As Integer
    Public intAttackHeadingDeg As Integer
    Private intAttackBearingDeg As Integer
    Private intApproachHeadingDeg As Integer
    Private intVRPelv As Integer
    Private intVRPPUPelv As Integer
    Private intVIPelv As Integer
    Private intVIPPUPelv As Integer
    Private intOA1elv As Integer
    Private intOA2elv As Integer

    Private intPullX As Integer
    Private intPullZ As Integer
    Private intPosReleaseHeight As Integer
    Private intRoundPRH As Integer
    Private intVertTrackDist As Integer
    Private intHorzTrackDist As Integer
    Private intMAP As Integer
    Private dblTurnRad As Double
    Private intTurnRadius As Integer
    Private strTurnDirection As String

    Private dblCorr As Double
    Private dblDiffrad As Double
    Private dblDiffDeg As Double
    Private intOA1toVRPfeet As Integer
    Private intOA1toVIPfeet As Integer
    Public intOA2toVRPPUPnm As Integer
    Private intOA2toVRPPUPfeet As Integer
    Private intVRPPUPToTgt As Integer
    Private dblVRPPUPnm As Double
    Private intOA1ToTgt As Integer
    Private intOA2ToTgt As Integer
    Private dblOA2nm As Double

    Private intVrpToTgt As Integer
    Private dblVRPnm As Integer
    Private intVIPToTgt As Integer
    Private dblVIPnm As Integer
    Private intVIPPUPToTgt As Integer

    Private intLineupToOA2 As Integer
    Private dblVRPBearingDeg As Double
    Private dblVRPHeadingDeg As Double
    Private dblVRPPUPBearingDeg As Double
    Private dblVRPPUPHeadingDeg As Double

    Private dblVIPBearingDeg As Double
    Private dblVIPHeadingDeg As Double
    Private dblVIPPUPBearingDeg As Double
    Private dblVIPPUPHeadingDeg As Double

    Private dblOA1BearingDeg As Double
    Private dblOA1HeadingDeg As Double
    Private dblOA1BearingRad As Double

    Private dblOA2BearingDeg As Double
    Private dblOA2HeadingDeg As Double
    Private dblGhostHeadingDeg As Double
    Private dblGhostBearingDeg As Double

    'Objects for MAP

    Private dblVIP As STPT
    Private dblVRP As STPT
    Private dblPUP As STPT
    Private dblOA1 As STPT
    Private dblOA2 As STPT

    Private strTargetCoords As String
    Private strIPCoords As String
    Private strTGTCoords As String

    Private strIP_XYZ As String
    Private strTGT_XYZ As String
    Private strIPnew_XYZ As String
    Private strTGTnew_XYZ As String

    Private decOrig_TGT As STPT
    Private decOrig_IP As STPT

    ''' <summary>
    ''' These X and Y fields are Integer, so a Double position stored in one is rounded to a whole
    ''' number: 12.5 becomes 12 and 13.5 becomes 14.
    ''' </summary>
    Private intIP_VIP_X As Integer
    Private intIP_VIP_Y As Integer

    Private intVRP_X As Integer
    Private intVRP_Y As Integer
    Private intPUP_X As Integer
    Private intPUP_Y As Integer
    Private intOA1_X As Integer
    Private intOA1_Y As Integer
    Private intOA2_X As Integer
    Private intOA2_Y As Integer

    Private strVIPhdg As String
    Private strVIPbrg As String
    Private strVIPrng As String
    Private strVIPnm As String
    Private strVIPelv As String

    Private strVIP_PUPbrg As String
    Private strVIP_PUPhdg As String
    Private strVIP_PUPrng As String
    Private strVIP_PUPnm As String
    Private strVIP_PUPelv As String

    Private strVIP_OA1brg As String
    Private strVIP_OA1hdg As String
    Private strVIP_OA1rng As String
    Private strVIP_OA1nm As String
    Private strVIP_OA1elv As String

    Private strVIP_OA2brg As String
    Private strVIP_OA2hdg As String
    Private strVIP_OA2rng As String
    Private strVIP_OA2nm As String
    Private strVIP_OA2elv As String

    Private strVRPhdg As String
    Private strVRPbrg As String
    Private strVRPrng As String
    Private strVRPnm As String
    Private strVRPelv As String

    Private strVRP_PUPbrg As String
    Private strVRP_PUPhdg As String
    Private strVRP_PUPrng As String
    Private strVRP_PUPnm As String
    Private strVRP_PUPelv As String


    Private strVRP_OA1brg As String
    Private strVRP_OA1hdg As String
    Private strVRP_OA1rng As String
    Private strVRP_OA1nm As String
    Private strVRP_OA1elv As String

    Private strVRP_OA2brg As String
    Private strVRP_OA2hdg As String
    Private strVRP_OA2rng As String
    Private strVRP_OA2nm As String
    Private strVRP_OA2elv As String

    Private strIP_VIPbrg As String
    Private strIP_VIPhdg As String
    Private strIP_VIPrng As String

    Private strIP_VIPPUPbrg As String
    Private strIP_VIPPUPhdg As String
    Private strIP_VIPPUPrng As String

    Private strIP_VIPOA1brg As String
    Private strIP_VIPOA1hdg As String
    Private strIP_VIPOA1rng As String
    Private strIP_VIPOA1nm As String

    Private strIP_VIPOA2brg As String
    Private strIP_VIPOA2hdg As String
    Private strIP_VIPOA2rng As String
    Private strIP_VIPOA2nm As String

    Private strOA1brg As String
    Private strOA1toTGTrng As String

    ''' <summary>
    ''' Starts False, so a newly created control is not in a getting-coordinates state until code
    ''' sets this flag.
    ''' </summary>
    Private blnGettingCoords As Boolean
    Private strWaypoint As String
    Private strIPpoint As String


    Private blnLoadedFlag As Boolean
    ''' <summary>
    ''' blnDelivery and blnLAT are Public and can be changed from outside the class, while blnMAT is
    ''' Private. All three start False.
    ''' </summary>
    Public blnDelivery As Boolean
    Public blnLAT As Boolean
    Private blnMAT As Boolean
    Private strSelections As String

    'Bool if Control is ready to Draw
    Private blnDraw As Boolean
    ''' <summary>
    ''' Public, so code outside the control can set it directly, unlike the Private blnDraw above
    ''' it.
    ''' </summary>
    Public blnRef As Boolean

    Private blnDoVIP As Boolean
    Public blnCampTE As Boolean

    'Bool for Show PPTnr calcs

    'Control if MouseDown has been Fired ; Then Move is allowed

    ' Control if IP / TGT already clicked
    Private blnIP As Boolean
    ''' <summary>
    ''' Both flags start False, so a new control begins with neither point marked as clicked.
    ''' </summary>
    Private blnTGT As Boolean
End Class
