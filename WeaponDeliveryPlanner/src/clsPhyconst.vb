Option Strict Off
Option Explicit On

''' <summary>
''' Physical constants and unit conversions used by the planner (reached through an instance, e.g. P.NM_TO_FT).
''' </summary>
Public Class clsPhyconst
    Public Const DTR As Double = Math.PI / 180.0          ' degrees to radians
    Public Const RTD As Double = 180.0 / Math.PI          ' radians to degrees
    Public Const DEG_TO_MIN As Double = 60.0              ' minutes of arc in a degree
    Public Const FEET_PER_METER As Double = 3.28084
    ' The game's own kilometre: a 1024 km theater is 3358699.5 ft wide (fclsMain.ReadWdpDatabase).
    Public Const FEET_PER_KM As Double = 3279.98
    Public Const KM_TO_FT As Double = FEET_PER_KM
    Public Const NM_TO_FT As Double = 6076.12
    Public Const FT_TO_NM As Double = 1.0 / NM_TO_FT
    Public Const EARTH_RADIUS_NM As Double = 3443.92
    Public Const EARTH_RADIUS_FT As Double = EARTH_RADIUS_NM * NM_TO_FT
    Public Const FT_PER_DEGREE As Double = EARTH_RADIUS_FT * DTR   ' feet along a meridian per degree
End Class
