' Resolves chart file paths for an airport's layout chart and up to four parking charts, and shows
' an airport elevation that is checked against terrain data. CheckAptElv reads one row of
' fclsMain.AirportTable, compares its stored height with a rounded terrain height, and writes
' whichever value applies into lblELV_Val with a color cue. LayoutLoc looks for the layout chart
' in four candidate paths, retries once with an alternate chart name, and then calls ParkingLoc1
' to ParkingLoc4 in order. Each parking routine uses the same probe order and writes a found path,
' or an empty string, into its own fclsMain field. All results live in shared fclsMain state, so
' callers read those fields after these calls return.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Leaves the label untouched when airports are not loaded or the row is out of range; when
    ''' terrain is not loaded, only the color is reset and any earlier text stays.
    ''' </summary>
    Private Sub CheckAptElv(ByVal AptID As Integer)

        If fclsMain.blnAirports = False Then Exit Sub

        Dim AirportRow As Integer

        AirportRow = fclsMain.GetAirportRow(AptID)

        ' Rejects a negative row as well as one past the end; both tests are cheap, so the
        ' non-short-circuit Or does no harm here.
        If AirportRow < 0 Or AirportRow >= fclsMain.AirportTable.Length() Then Exit Sub

        Dim AirportDSTTElev As Single
        AirportDSTTElev = fclsMain.AirportTable(AirportRow).z

        ' The stored height is read before this check, but the label is only written when terrain
        ' data can confirm it.
        If (Not fclsMain.terrainLoaded) Then
            lblELV_Val.ForeColor = Color.White 'reset color
            Exit Sub
        End If

        Dim AirportLongitude As Single
        Dim AirportLatitude As Single
        ' In AirportTable rows, x is longitude and y is latitude, while GetTerrainHeight takes
        ' latitude first.
        AirportLongitude = fclsMain.AirportTable(AirportRow).x
        AirportLatitude = fclsMain.AirportTable(AirportRow).y
        Dim PlateElev As Single
        ' Rounding to whole units keeps small fractional terrain differences from counting toward
        ' the tolerance test below.
        PlateElev = Math.Round(fclsMain.GetTerrainHeight(AirportLatitude, AirportLongitude), 0)

        ' Stored 1200 with terrain 1202 gives a difference of 2, so the label shows 1202' in
        ' LightSteelBlue. Terrain 1201 gives a difference of 1, which is not above 1, so the
        ' stored 1200' shows in white.
        If (Math.Abs(PlateElev - AirportDSTTElev) > 1) Then
            lblELV_Val.Text = CStr(PlateElev) & "'"
            lblELV_Val.ForeColor = Color.LightSteelBlue
        Else
            lblELV_Val.Text = CStr(AirportDSTTElev) & "'"
            lblELV_Val.ForeColor = Color.White 'reset color
        End If

    End Sub

    Public Sub LayoutLoc()
        Dim strFile As String
        Dim blnAlternate As Boolean
        blnAlternate = False

        ' The button's Enabled state doubles as the found flag for the search, so it starts false
        ' before each pass.
        btnChart.Enabled = False
' The jump back here happens at most once, because blnAlternate is set before the GoTo.
TryAgain:
        ' -- try png --
        fclsMain.strLayoutLoc = ProgramPath & fclsMain.strChartDir & fclsMain.strAPTLayout & ".png"
        strFile = fclsMain.strLayoutLoc
        If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
            btnChart.Enabled = True
        Else
            ' -- looking for gif --
            fclsMain.strLayoutLoc = ProgramPath & fclsMain.strChartDir & fclsMain.strAPTLayout & ".gif"
            strFile = fclsMain.strLayoutLoc
            If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
                btnChart.Enabled = True
            Else
                ' -- look in charts subdir --  
                fclsMain.strLayoutLoc = ProgramPath & "\Charts\" & fclsMain.strAPTLayout & ".png"
                strFile = fclsMain.strLayoutLoc
                If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
                    btnChart.Enabled = True
                Else
                    ' -- look in charts subdir --  
                    fclsMain.strLayoutLoc = ProgramPath & "\Charts\" & fclsMain.strAPTLayout & ".gif"
                    strFile = fclsMain.strLayoutLoc
                    If System.IO.File.Exists(fclsMain.strLayoutLoc) Then
                        btnChart.Enabled = True
                    End If
                End If
            End If
        End If

        ' -- See if Diagram has changed to Airport in chart name --
        If Not btnChart.Enabled And Not blnAlternate Then
            ' The Nothing test keeps Replace from being called on an unset name. Replace is
            ' case-sensitive, so "xyz diagram" becomes "xyz airport" but "Diagram" is left as it
            ' is.
            If Not IsNothing(fclsMain.strAPTLayout) Then
                strFile = fclsMain.strAPTLayout.Replace("diagram", "airport")
                ' The rewritten name is stored back into fclsMain, so it persists after this
                ' method returns.
                fclsMain.strAPTLayout = strFile
                blnAlternate = True
                GoTo TryAgain
            End If
        End If
        ' The chart form draws a ground chart when no file is found, so the button stays enabled.
        btnChart.Enabled = True

        ' The parking paths are resolved whether or not a layout file was found, and each slot is
        ' independent of the others.
        ParkingLoc1()
        ParkingLoc2()
        ParkingLoc3()
        ParkingLoc4()

    End Sub

    ''' <summary>
    ''' An empty chart name clears the path without probing. Otherwise the four candidates are tried
    ''' in the same order as the layout chart, and the first existing file wins.
    ''' </summary>
    Public Sub ParkingLoc1()

        Dim blnPath As Boolean
        blnPath = False

        If fclsMain.strParkingChart1 = "" Then
            fclsMain.strParkingLoc1 = ""
            Exit Sub
        End If

        fclsMain.strParkingLoc1 = ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart1 & ".png"

        If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
            blnPath = True
        Else
            fclsMain.strParkingLoc1 = ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart1 & ".gif"
            If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
                blnPath = True
            Else
                ' -- Look in charts subfolder
                fclsMain.strParkingLoc1 = ProgramPath & "\Charts\" & fclsMain.strParkingChart1 & ".png"
                If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
                    blnPath = True
                Else
                    fclsMain.strParkingLoc1 = ProgramPath & "\Charts\" & fclsMain.strParkingChart1 & ".gif"
                    If System.IO.File.Exists(fclsMain.strParkingLoc1) Then
                        blnPath = True
                    End If
                End If
            End If
        End If

        ' On a miss the path is cleared rather than left holding the last probed candidate, so
        ' callers can treat an empty string as meaning no parking chart.
        If blnPath = False Then
            fclsMain.strParkingLoc1 = ""
        End If

    End Sub

    ''' <summary>
    ''' Same logic as ParkingLoc1, applied to the second parking-chart fields; a change to the probe
    ''' order must be made in all four routines.
    ''' </summary>
    Public Sub ParkingLoc2()
        Dim blnPath As Boolean
        blnPath = False

        If fclsMain.strParkingChart2 = "" Then
            fclsMain.strParkingLoc2 = ""
            Exit Sub
        End If

        fclsMain.strParkingLoc2 = ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart2 & ".png"

        If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
            blnPath = True
        Else
            fclsMain.strParkingLoc2 = ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart2 & ".gif"
            If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
                blnPath = True
            Else
                ' -- Look in charts subfolder
                fclsMain.strParkingLoc2 = ProgramPath & "\Charts\" & fclsMain.strParkingChart2 & ".png"
                If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
                    blnPath = True
                Else
                    fclsMain.strParkingLoc2 = ProgramPath & "\Charts\" & fclsMain.strParkingChart2 & ".gif"
                    If System.IO.File.Exists(fclsMain.strParkingLoc2) Then
                        blnPath = True
                    End If
                End If
            End If
        End If

        If blnPath = False Then
            fclsMain.strParkingLoc2 = ""
        End If

    End Sub

    ''' <summary>
    ''' Same logic as ParkingLoc1, applied to the third parking-chart fields.
    ''' </summary>
    Public Sub ParkingLoc3()
        Dim blnPath As Boolean
        blnPath = False

        If fclsMain.strParkingChart3 = "" Then
            fclsMain.strParkingLoc3 = ""
            Exit Sub
        End If

        fclsMain.strParkingLoc3 = ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart3 & ".png"

        If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
            blnPath = True
        Else
            fclsMain.strParkingLoc3 = ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart3 & ".gif"
            If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
                blnPath = True
            Else
                ' -- Look in charts subfolder
                fclsMain.strParkingLoc3 = ProgramPath & "\Charts\" & fclsMain.strParkingChart3 & ".png"
                If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
                    blnPath = True
                Else
                    fclsMain.strParkingLoc3 = ProgramPath & "\Charts\" & fclsMain.strParkingChart3 & ".gif"
                    If System.IO.File.Exists(fclsMain.strParkingLoc3) Then
                        blnPath = True
                    End If
                End If
            End If
        End If

        If blnPath = False Then
            fclsMain.strParkingLoc3 = ""
        End If

    End Sub

    ''' <summary>
    ''' Same logic as ParkingLoc1, applied to the fourth parking-chart fields.
    ''' </summary>
    Public Sub ParkingLoc4()
        Dim blnPath As Boolean
        blnPath = False

        If fclsMain.strParkingChart4 = "" Then
            fclsMain.strParkingLoc4 = ""
            Exit Sub
        End If

        fclsMain.strParkingLoc4 = ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart4 & ".png"

        If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
            blnPath = True
        Else
            fclsMain.strParkingLoc4 = ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart4 & ".gif"
            If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
                blnPath = True
            Else
                ' -- Look in charts subfolder
                fclsMain.strParkingLoc4 = ProgramPath & "\Charts\" & fclsMain.strParkingChart4 & ".png"
                If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
                    blnPath = True
                Else
                    fclsMain.strParkingLoc4 = ProgramPath & "\Charts\" & fclsMain.strParkingChart4 & ".gif"
                    If System.IO.File.Exists(fclsMain.strParkingLoc4) Then
                        blnPath = True
                    End If
                End If
            End If
        End If

        ' An empty strParkingLoc4 after this call means no file was found for the fourth chart
        ' name.
        If blnPath = False Then
            fclsMain.strParkingLoc4 = ""
        End If

    End Sub

End Class
