' Stand-in for NETGeographicLib.TransverseMercator (the UTM form: WGS84, scale 0.9996, no false easting/northing),
' with the two calls the planner makes. The projection itself is done by ProjNET.
Imports ProjNet.CoordinateSystems
Imports ProjNet.CoordinateSystems.Transformations

Public Class TransverseMercator

    Private Function Transform(ByVal lon0 As Double, ByVal inverse As Boolean) As MathTransform
        Dim csf As New CoordinateSystemFactory()
        Dim pars As New List(Of ProjectionParameter) From {
            New ProjectionParameter("latitude_of_origin", 0), New ProjectionParameter("central_meridian", lon0),
            New ProjectionParameter("scale_factor", 0.9996), New ProjectionParameter("false_easting", 0),
            New ProjectionParameter("false_northing", 0)}
        Dim proj = csf.CreateProjection("Transverse Mercator", "Transverse_Mercator", pars)
        Dim pcs = csf.CreateProjectedCoordinateSystem("TM", GeographicCoordinateSystem.WGS84, proj, LinearUnit.Metre,
                                                      New AxisInfo("East", AxisOrientationEnum.East),
                                                      New AxisInfo("North", AxisOrientationEnum.North))
        Dim t = New CoordinateTransformationFactory().CreateFromCoordinateSystems(GeographicCoordinateSystem.WGS84, pcs).MathTransform
        If inverse Then t.Invert()
        Return t
    End Function

    ''' <summary>lat/lon (degrees) to easting x / northing y (meters) about central meridian lon0.</summary>
    Public Sub Forward(ByVal lon0 As Double, ByVal lat As Double, ByVal lon As Double, ByRef x As Double, ByRef y As Double)
        Dim p = Transform(lon0, False).Transform(New Double() {lon, lat})
        x = p(0)
        y = p(1)
    End Sub

    ''' <summary>Easting x / northing y (meters) about central meridian lon0 to lat/lon (degrees).</summary>
    Public Sub Reverse(ByVal lon0 As Double, ByVal x As Double, ByVal y As Double, ByRef lat As Double, ByRef lon As Double)
        Dim p = Transform(lon0, True).Transform(New Double() {x, y})
        lon = p(0)
        lat = p(1)
    End Sub

End Class
