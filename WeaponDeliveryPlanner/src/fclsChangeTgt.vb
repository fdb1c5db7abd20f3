''' <summary>
''' Edits one target; the caller reads the result from the public Use fields after the dialog
''' closes.
''' </summary>
Public Class fclsChangeTgt

    Private objC As New clsCoordinates

    Public TargetNr As Integer

    Public UseFalconX As Single
    Public UseFalconY As Single

    Public UseNorth, UseEast As String
    Public UseElv As Integer

    Public UseBuilding As String = "Random location"

    Private Sub fclsChangeTgt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTarget.Text = "Target: " & TargetNr
        mxtSTPT_N.Text = UseNorth
        mxtSTPT_E.Text = UseEast
        mxtSTPT_elv.Text = UseElv
        Call SetCoords()    'Call SetCoords() to set converted FalconX and FalconY values to global variables
        mxtSTPT_N.Select()
    End Sub

    ''' <summary>
    ''' Clear also closes with OK, so the caller gets these zero values, which CheckCoords treats as
    ''' unset.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        UseFalconX = 0
        UseFalconY = 0
        UseNorth = "00,00.000"
        UseEast = "000,00.000"
        UseElv = 0
        UseBuilding = "Not set"
        Me.Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If CheckCoords() Then
            ' Runs after CheckCoords so the conversion uses any minutes rollover it wrote back to
            ' the boxes.
            Call SetCoords()    'Call SetCoords() to set converted FalconX and FalconY values to global variables
            ' An empty box becomes 0 so the conversion to the Integer UseElv does not throw.
            If mxtSTPT_elv.Text = "" Then
                mxtSTPT_elv.Text = 0
            End If
            UseElv = mxtSTPT_elv.Text
            Me.Close()
        End If
    End Sub

    Private Function CheckCoords() As Boolean
        'Try to accept any type of input format and save it to a format that
        'the program understand and that can be saved, both to a string and numbers

        Dim tmpN As String = mxtSTPT_N.Text
        Dim tmpE As String = mxtSTPT_E.Text

        Dim lat As Double      'temporary variable
        Dim lon As Double

        Dim position As Integer
        Dim deg, degE As Integer

        ' Any parse failure, including a missing comma, leaves lat at 0, which the check below
        ' treats as unset.
        Try
            'Convert from latitude to the format we use
            position = InStr(tmpN, ",")
            deg = CInt(Mid(tmpN, 1, position - 1))
            Dim min As Double = CDbl(Mid(tmpN, position + 1, Len(tmpN)))

            ' Minutes of 60 or more roll into the next degree, e.g. 45,75.000 becomes 46,15.000,
            ' and the corrected text is written back to the box.
            If min >= 60 Then
                min = min - 60
                deg = deg + 1
                tmpN = Format(deg, "00") & "," & Format(min, "00.000")
                mxtSTPT_N.Text = tmpN
                lat = CDbl(tmpN)
            Else
                lat = CDbl(mxtSTPT_N.Text)
            End If

        Catch

        End Try

        Try
            'Convert from longitude to the format we use
            position = InStr(tmpE, ",")
            degE = CInt(Mid(tmpE, 1, position - 1))
            Dim min As Double = CDbl(Mid(tmpE, position + 1, Len(tmpE)))

            If min >= 60 Then
                min -= 60
                degE = degE + 1
                tmpE = Format(degE, "000") & "," & Format(min, "00.000")
                mxtSTPT_E.Text = tmpE
                lon = CDbl(tmpE)
            Else
                lon = CDbl(mxtSTPT_E.Text)
            End If

        Catch

        End Try

        ' A value of 0 means unset and skips the theater check, which is why 00,00.000 works as
        ' the reset entry the message offers.
        If lat <> 0 Then
            If lat < fclsMain.FALCON_ORIGIN_LAT Then
                MessageBox.Show("Coordinate was not inside the theater. Try again or use 00,00.000 to reset the coordinate", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mxtSTPT_N.Text = "00,00.000"
                mxtSTPT_N.Focus()
                Return False
            End If
        End If

        If lon <> 0 Then
            If lon < fclsMain.FALCON_ORIGIN_LONG Then
                MessageBox.Show("Coordinate was not inside the theater. Try again or use 000,00.000 to reset the coordinate", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mxtSTPT_E.Text = "000,00.000"
                mxtSTPT_E.Focus()
                Return False
            End If
        End If

        'If everything checks out, return True
        Return True
    End Function

    Private Sub SetCoords()
        'Convert local Falcon coordinate back to Lat/Long and save to global Falcon position
        Dim CoordsFeet, CoordsString As String
        CoordsFeet = ""     'This string must be set to an empty string before use
        UseNorth = mxtSTPT_N.Text       'Save Northing String to global variable
        UseEast = mxtSTPT_E.Text        'Save Easting String to global variable

        'Create coordinate string
        CoordsString = UseNorth & "/" & UseEast
        If fclsMain.g_bEnableNewTerrain = True Then
            'Convert coordinate from Lat/Long to coordinate in Feet
            Call objC.ConvertLatLonToFeet(CoordsString, CoordsFeet)
        Else
            'Convert coordinate from Lat/Long to coordinate in Feet
            CoordsFeet = objC.CoordsToFeet(CoordsString, fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG)
        End If
        UseFalconY = objC.GetNorthFeet(CoordsFeet)      'Save Northing value as Falcon PosY
        UseFalconX = objC.GetEastFeet(CoordsFeet)       'Save Easting value as Falcon PosX
    End Sub

    ''' <summary>
    ''' Copies the theater settings from fclsMain into objC, which SetCoords uses for the
    ''' conversion.
    ''' </summary>
    Public Sub SetCoordData()

        objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        objC.CampW = fclsMain.CampW
        objC.CampH = fclsMain.CampH
        objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

    End Sub

End Class
