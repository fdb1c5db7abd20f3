' Draws overlay layers onto a map bitmap: airstrip flags and highway strips, TACAN beacons with
' range rings, the routes of the other flights in the selected flight's package, and the active
' steerpoint route. Each Draw method takes a bitmap, opens a Graphics on it and converts world
' positions in feet to pixels. It divides by FeetPerPixel and flips the vertical axis against
' CampH, then returns the bitmap so calls can be chained. The four Draw methods set the form-level
' FontSize field and pick pen widths from blnLargeMap and MapZoom, while blnMapBuilding reduces
' drawing to simple markers. GDI objects are released through DisposeDrawingObjects.
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports BMSUtils
Imports System.Drawing.Drawing2D

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ' MAP
    ' Die aufbereitete Lesetabellen aus GRU und VTB
    'Die Missionsdaten der ausgewählten Flüge


#Region "Drawings"

    ''' <summary>
    ''' Draws each tblABCoords entry up to index AptInTheater whose objType is 2 as a small flag
    ''' with optional name, frequency and TACAN labels. Then, when blnThrFound is set, it scans
    ''' ObjectiveTable for highway-strip objectives and hands each to DrawHighwayStrip. The bitmap
    ''' returned is the one last returned by DrawHighwayStrip, or the input bitmap when none was
    ''' drawn.
    ''' </summary>
    Private Function DrawMapAirstrips(ByVal Map As Bitmap) As Bitmap
        Dim FlagX As Integer
        Dim FlagY As Integer
        Dim FlagBrushColor As System.Drawing.SolidBrush
        Dim FlagTextColor As System.Drawing.SolidBrush
        Dim ThrText As String
        Dim objIndex As Integer
        Dim totalW As Integer
        Dim totalI As Integer
        Dim totalS As Integer
        Dim objFK As Integer
        Dim TxtColor As Color
        Dim FlagColor As Color
        Dim FontMicroSize As Integer
        Dim PosS As String
        Dim PosE As String
        Dim objGrafic As System.Drawing.Graphics
        Dim objType As Integer
        Dim tacanMode As String
        Dim fntABtext As Font
        Dim fntABnumber As Font
        Dim fntABnumberBold As Font
        Dim x As Integer

        ' Font sizes step down as MapZoom grows. For example, a large map at zoom 2.5 uses 24 for
        ' names and 12 for the frequency and TACAN lines.
        If blnLargeMap Then
            If MapZoom < 2.0 Then
                FontSize = 28
                FontMicroSize = 14
            ElseIf MapZoom < 3.0 Then
                FontSize = 24
                FontMicroSize = 12
            Else
                FontSize = 16
                FontMicroSize = 10
            End If
        Else
            If MapZoom < 2.0 Then
                FontSize = 14
                FontMicroSize = 8
            ElseIf MapZoom < 3.0 Then
                FontSize = 12
                FontMicroSize = 6
            Else
                FontSize = 10
                FontMicroSize = 6
            End If
        End If

        fntABnumber = New Font(FF, FontMicroSize, FontStyle.Regular)
        fntABtext = New Font(FF, FontSize, FontStyle.Regular)
        fntABnumberBold = New Font(FF, FontSize, FontStyle.Bold)

        ' Either branch overwrites the initial Lime values: flags are lime on a white map and
        ' light yellow otherwise, and the text colour is blue in both cases.
        FlagColor = Color.Lime
        TxtColor = Color.Lime
        If chbWhiteMap.Checked Then
            FlagColor = Color.Lime
            TxtColor = Color.Blue
        Else
            FlagColor = Color.LightYellow
            TxtColor = Color.Blue
        End If
        FlagBrushColor = New System.Drawing.SolidBrush(FlagColor)
        FlagTextColor = New System.Drawing.SolidBrush(TxtColor)

        objGrafic = Graphics.FromImage(Map)

        ' The loop bound is inclusive, so AptInTheater is the last index rather than a count;
        ' entries of any type other than 2 fall into the empty If branch and are skipped.
        For objIndex = 0 To AptInTheater
            objType = tblABCoords(objIndex).objType
            If objType <> 2 Then
            Else
                PosS = tblABCoords(objIndex).FalconX
                PosE = tblABCoords(objIndex).FalconY

                ' nur Flaggen / Airstrips

                If tblABCoords(objIndex).UHF = "0.000" Then
                    If tblABCoords(objIndex).VHF = "0.000" Then
                        tacanMode = ""
                    Else
                        tacanMode = tblABCoords(objIndex).VHF
                    End If
                Else
                    tacanMode = tblABCoords(objIndex).UHF
                End If

                ThrText = tblABCoords(objIndex).TCN

                ' FalconY (PosE) becomes the horizontal pixel and FalconX (PosS) the vertical one.
                ' Non-numeric text yields 0, which puts the flag on the left or bottom edge of the
                ' map.
                If IsNumeric(PosE) Then
                    FlagX = PosE
                Else
                    FlagX = 0
                End If
                If IsNumeric(PosS) Then
                    FlagY = PosS
                Else
                    FlagY = 0
                End If

                ' Feet become pixels by dividing by FeetPerPixel, and the vertical axis is flipped
                ' because image rows grow downward. With CampH 1,000,000, FeetPerPixel 500 and
                ' FalconX 400,000, FlagY becomes 600,000 / 500 = 1200. Assigning the Double to an
                ' Integer rounds it.
                FlagX = FlagX / FeetPerPixel
                FlagY = (CampH - FlagY) / FeetPerPixel

                ' A 3x3 black square with a one-pixel coloured centre marks the strip. The same
                ' marker is drawn when blnThrFound is False, so either condition can paint it.
                If blnMapBuilding Then
                    objGrafic.FillRectangle(Brushes.Black, FlagX - 1, FlagY - 1, 3, 3)
                    objGrafic.FillRectangle(FlagBrushColor, FlagX, FlagY, 1, 1)
                End If


                If blnThrFound = False Then
                    objGrafic.FillRectangle(Brushes.Black, FlagX - 1, FlagY - 1, 3, 3)
                    objGrafic.FillRectangle(FlagBrushColor, FlagX, FlagY, 1, 1)
                End If

                ' Name, frequency and TACAN text stack downward from the flag. With FontSize 28
                ' and FontMicroSize 14, the second line sits 48 pixels and the third 66 pixels
                ' below the flag, each indented 8 pixels. ICAO and IATA codes share the name's
                ' position, so enabling more than one overlays them.
                If blnName Then
                    objGrafic.DrawString(tblABCoords(objIndex).Name, fntABtext, FlagBrushColor, FlagX + 2, FlagY + 2)
                    objGrafic.DrawString(tacanMode, fntABnumber, FlagBrushColor, FlagX + 8, FlagY + FontSize + FontMicroSize + 6)
                    objGrafic.DrawString(ThrText, fntABnumber, FlagBrushColor, FlagX + 8, FlagY + (FontSize + FontMicroSize * 2 + 10))
                End If
                If blnICAO Then
                    objGrafic.DrawString(tblABCoords(objIndex).ICAO, fntABtext, FlagBrushColor, FlagX + 2, FlagY + 2)
                End If
                If blnIATA Then
                    objGrafic.DrawString(tblABCoords(objIndex).IATA, fntABtext, FlagBrushColor, FlagX + 2, FlagY + 2)
                End If
            End If
        Next objIndex
        ' The Graphics and fonts are released before the highway pass, since DrawHighwayStrip
        ' receives only the bitmap and the objective index.
        DisposeDrawingObjects(objGrafic, fntABnumber, fntABtext, fntABnumberBold, FlagBrushColor, FlagTextColor)

        If blnThrFound Then

            ' HE-Objectives zeichnen

            For x = 0 To ObjectiveTable.Length - 1
                If IsNothing(ObjectiveTable(x)) Then
                Else
                    ' Empty ObjectiveTable slots are skipped. entityType is offset by 100 to index
                    ' classTableEntries, and only objectives whose first three classInfo_ values
                    ' are exactly 3, 4 and 2 are drawn as highway strips.
                    objFK = ObjectiveTable(x).entityType - 100

                    totalS = classTableEntries(objFK).vuClassData.classInfo_(0)
                    totalI = classTableEntries(objFK).vuClassData.classInfo_(1)
                    totalW = classTableEntries(objFK).vuClassData.classInfo_(2)

                    If totalS = 3 Then
                        If totalI = 4 Then
                            If totalW = 2 Then
                                ' The returned bitmap replaces Map, so later strips and the caller
                                ' see all earlier drawing.
                                Map = DrawHighwayStrip(Map, x, False)
                            End If
                        End If
                    End If
                End If
            Next x
        End If
        Return Map

    End Function

    ''' <summary>
    ''' Draws a beacon symbol via DrawNavBeacon for each navaid with non-zero grid X and Y. Then,
    ''' unless the map is being built and when chbTcnMaxRange is checked, it outlines each beacon's
    ''' range as a circle and fills the circle of the navaid at TcnMouseCont.
    ''' </summary>
    Private Function DrawMapVortac(ByVal Map As Bitmap) As Bitmap

        Dim NewPoint As New Point
        Dim RectOval As Rectangle
        Dim RectRadius As Integer
        Dim pnFlag As Pen
        Dim FlagFill As SolidBrush
        Dim ColorF As System.Drawing.Color
        Dim ColorB As System.Drawing.Color
        Dim ColorT As System.Drawing.Color
        Dim StatusX As Integer
        Dim Textx As Integer
        Dim Texty As Integer
        Dim objGrafic As System.Drawing.Graphics
        Dim totalR As Double
        Dim Posi As Integer

        ' The fill's alpha comes from the trbFill slider, so the highlighted range disk is
        ' translucent blue. The ring pen narrows from 4 to 2 pixels as zoom increases, on both map
        ' sizes.
        Dim trbFillVal As Integer
        trbFillVal = Me.trbFill.Value
        ColorB = Color.FromArgb(trbFillVal, 0, 0, 255)
        ColorF = Color.FromArgb(77, 54, 126)
        ColorT = Color.Black
        FlagFill = New SolidBrush(ColorB)
        pnFlag = New Pen(ColorF, 1)


        If blnLargeMap Then
            If MapZoom < 2.0 Then
                FontSize = 28
                StatusX = 14
                pnFlag.Width = 4.0
            ElseIf MapZoom < 3.0 Then
                FontSize = 24
                StatusX = 12
                pnFlag.Width = 3.0
            Else
                FontSize = 20
                StatusX = 10
                pnFlag.Width = 2.0
            End If
        Else
            If MapZoom < 2.0 Then
                FontSize = 14
                StatusX = 8
                pnFlag.Width = 4.0
            ElseIf MapZoom < 3.0 Then
                FontSize = 12
                StatusX = 6
                pnFlag.Width = 3.0
            Else
                FontSize = 10
                StatusX = 6
                pnFlag.Width = 2.0
            End If
        End If

        ' Beacons are drawn first, each call returning the bitmap, and only afterwards is a
        ' Graphics opened for the rings. A navaid at grid 0 on either axis counts as having no
        ' position, and both sides of the non-short-circuit And are always evaluated.
        For Posi = 0 To tblNavaids.Length - 1
            If tblNavaids(Posi).TcnGridX <> 0 And tblNavaids(Posi).TcnGridY <> 0 Then
                Map = DrawNavBeacon(Map, Posi, True)
            End If
        Next

        objGrafic = Graphics.FromImage(Map)

        For Posi = 0 To tblNavaids.Length - 1
            If tblNavaids(Posi).TcnGridX <> 0 And tblNavaids(Posi).TcnGridY <> 0 Then

                ' Grid positions are in kilometres and the range in nautical miles; both are
                ' converted to feet with the P constants, then to pixels with the shared divisor.
                ' A radius of 150 pixels gives a 300 by 300 bounding box centred on the beacon.
                Textx = tblNavaids(Posi).TcnGridX * P.KM_TO_FT
                Texty = tblNavaids(Posi).TcnGridY * P.KM_TO_FT
                totalR = tblNavaids(Posi).TcnRange * P.NM_TO_FT

                Textx = Textx / FeetPerPixel
                Texty = (CampH - Texty) / FeetPerPixel

                RectRadius = totalR / FeetPerPixel

                If blnMapBuilding Then
                Else
                    If chbTcnMaxRange.Checked Then
                        NewPoint.X = Textx - RectRadius
                        NewPoint.Y = Texty - RectRadius
                        RectOval = New Rectangle(NewPoint.X, NewPoint.Y, RectRadius * 2, RectRadius * 2)

                        ' Only the navaid whose index equals TcnMouseCont gets a filled disk.
                        ' Every ring is outlined after the fill, so the outline stays on top.
                        If Posi = TcnMouseCont Then
                            objGrafic.FillEllipse(FlagFill, RectOval)
                        End If
                        objGrafic.DrawEllipse(pnFlag, RectOval)
                    End If
                End If
            End If
        Next Posi
        DisposeDrawingObjects(objGrafic, pnFlag, FlagFill)
        Return Map
    End Function

    ''' <summary>
    ''' Draws the routes of the other flights in the package of FlightTable(SelFlightNr), skipping
    ''' the selected flight itself and any of the first five elements whose chbElm box is cleared.
    ''' Elements beyond the fifth are always drawn. Returns the bitmap unchanged when there is no
    ''' flight table or the package is not found.
    ''' </summary>
    Private Function DrawMapStptPackage(ByVal Map As Bitmap) As Bitmap

        Dim FillColor As System.Drawing.Color
        Dim ColorB As System.Drawing.Color
        Dim objGrafic As System.Drawing.Graphics
        Dim fillB As System.Drawing.SolidBrush
        Dim fillF As System.Drawing.SolidBrush
        Dim pnLine As System.Drawing.Pen
        Dim pnRoute As System.Drawing.Pen
        Dim Dot As Single
        Dim dashv(5) As Single
        Dim Dashpr As Single()
        Dim FltNr As Integer
        Dim Stptnr As Integer
        Dim STPTx As Integer
        Dim STPTy As Integer
        Dim STPTaction As Integer
        Dim STPTnext As Integer
        Dim STPTlast As Integer
        Dim swDeliver As Boolean
        Dim pkgNr As Integer
        Dim SeitenLaenge As Integer
        Dim FontStpt As Font
        Dim FontStptBold As Font
        Dim xStp As Integer
        Dim yStp As Integer

        If IsNothing(FlightTable) Then
            Return Map
        End If


        objGrafic = Graphics.FromImage(Map)

        ColorB = Color.Black
        FillColor = Color.Magenta

        ' Both branches pick black, so package routes are black on either background. Magenta is
        ' used only for steerpoint numbers during map building.
        If chbWhiteMap.Checked Then
            ColorB = Color.Black
        Else
            ColorB = Color.Black
        End If
        fillB = New System.Drawing.SolidBrush(ColorB)
        fillF = New System.Drawing.SolidBrush(FillColor)
        pnLine = New Pen(ColorB, 2)
        pnRoute = New Pen(ColorB, 2)
        ' Six equal entries give equal dash and gap lengths. GDI+ scales DashPattern values by pen
        ' width, so the dashes lengthen with the route width copied below.
        Dot = 6
        dashv(0) = Dot
        dashv(1) = Dot
        dashv(2) = Dot
        dashv(3) = Dot
        dashv(4) = Dot
        dashv(5) = Dot
        Dashpr = dashv
        pnLine.DashPattern = Dashpr


        ' Large maps use five zoom bands and small maps three. For example, a large map at zoom
        ' 3.7 gets FontSize 24 and a 1-pixel route.
        If blnLargeMap Then
            If MapZoom < 1.5 Then
                FontSize = 28
                pnRoute.Width = 4
            ElseIf MapZoom < 2.5 Then
                FontSize = 28
                pnRoute.Width = 3
            ElseIf MapZoom < 3.5 Then
                FontSize = 24
                pnRoute.Width = 2
            ElseIf MapZoom < 4.0 Then
                FontSize = 24
                pnRoute.Width = 1
            Else
                FontSize = 20
                pnRoute.Width = 1
            End If

        Else
            If MapZoom < 2.0 Then
                FontSize = 14
                pnRoute.Width = 3
            ElseIf MapZoom < 3.0 Then
                FontSize = 12
                pnRoute.Width = 2
            Else
                FontSize = 10
                pnRoute.Width = 1
            End If
        End If

        pnLine.Width = pnRoute.Width


        FontStpt = New Font(FF, FontSize, FontStyle.Regular)
        FontStptBold = New Font(FF, FontSize, FontStyle.Bold)

        swDeliver = False

        ' GetPackageNr returns -1 when the package is unknown, and the drawing objects already
        ' created are disposed before the early return.
        pkgNr = GetPackageNr(FlightTable(SelFlightNr).package)
        If pkgNr = -1 Then
            DisposeDrawingObjects(objGrafic, FontStpt, FontStptBold, pnLine, pnRoute, fillB, fillF)
            Return Map
        End If

        For Posi As Integer = 0 To PackageTable(pkgNr).element.Length - 1
            FltNr = GetFlightNr(PackageTable(pkgNr).element(Posi))
            Debug.WriteLine("Flt: " & FlightTable(FltNr).name_id & " Name: " & GetFlightVehName(FltNr))
            If FltNr = SelFlightNr Then
                Continue For
            End If
            ' Element checkboxes map to package positions 0 through 4. The GoTo to Flugextrahier
            ' lands on Next Posi, so it acts like Continue For.
            If ((Not chbElm1.Checked) And (Posi = 0)) Then
                GoTo Flugextrahier
            End If
            If (Not chbElm2.Checked) And (Posi = 1) Then
                GoTo Flugextrahier
            End If
            If (Not chbElm3.Checked) And (Posi = 2) Then
                GoTo Flugextrahier
            End If
            If (Not chbElm4.Checked) And (Posi = 3) Then
                GoTo Flugextrahier
            End If
            If (Not chbElm5.Checked) And (Posi = 4) Then
                GoTo Flugextrahier
            End If

            '================================
            ' Paketflüge  Waypoints zeichnen
            '================================
            For Stptnr = 0 To FlightTable(FltNr).waypoints.Length - 1

                ' The previous waypoint's pixel position is saved before the current one is read,
                ' so a segment can be drawn from it. The Stptnr 0 branch never draws a segment, so
                ' values left over from another flight are never joined.
                xStp = STPTx
                yStp = STPTy
                STPTy = FlightTable(FltNr).waypoints(Stptnr).GridY * P.KM_TO_FT
                STPTx = FlightTable(FltNr).waypoints(Stptnr).GridX * P.KM_TO_FT
                STPTaction = FlightTable(FltNr).waypoints(Stptnr).Action
                ' The next action is -1 for the last waypoint. STPTlast is only refreshed from the
                ' second waypoint on.
                If Stptnr <> (FlightTable(FltNr).waypoints.Length - 1) Then
                    STPTnext = FlightTable(FltNr).waypoints(Stptnr + 1).Action
                Else
                    STPTnext = -1
                End If
                If Stptnr > 0 Then
                    STPTlast = FlightTable(FltNr).waypoints(Stptnr - 1).Action
                End If

                ' A waypoint at exactly 0,0 is skipped. Because STPTx and STPTy then stay 0, the
                ' next waypoint's saved previous position is 0 and no segment joins them.
                If STPTx = 0 And STPTy = 0 Then
                Else
                    STPTx = STPTx / FeetPerPixel
                    STPTy = (CampH - STPTy) / FeetPerPixel

                    ' While the map is being built, each waypoint is a single pixel, with its
                    ' 1-based number in magenta when numbering is on.
                    If blnMapBuilding Then
                        objGrafic.FillRectangle(fillB, STPTx - 1, STPTy - 1, 1, 1)
                        If blnSTPTnr Then
                            objGrafic.DrawString(Stptnr + 1, FontStpt, fillF, STPTx, STPTy - FontStpt.Height - 2) ' STPT Nr. in STPT-color
                        End If
                    Else


                        ' The first waypoint gets a double square: an 8-pixel box in the route pen
                        ' inside a 10-pixel blue box.
                        If Stptnr = 0 Then
                            objGrafic.DrawRectangle(pnRoute, STPTx - 4, STPTy - 4, 8, 8)   ' Start
                            objGrafic.DrawRectangle(Pens.Blue, STPTx - 5, STPTy - 5, 10, 10)   ' Start
                            If blnSTPTnr Then
                                objGrafic.DrawString(Stptnr + 1, FontStpt, fillB, STPTx, STPTy - FontStpt.Height - 2) ' STPT Nr.
                            End If
                        Else
                            ' swDeliver turns True at the first waypoint whose successor's action
                            ' lies in 9 to 25, and that waypoint gets a square. Afterwards,
                            ' waypoints whose own action is in 9 to 25 get a triangle and the rest
                            ' get circles. swDeliver is initialised once before the flight loop,
                            ' so once a flight sets it, later flights follow the triangle rule.
                            If swDeliver = False Then
                                If STPTnext = 9 Or STPTnext = 10 Or STPTnext = 11 Or STPTnext = 12 Or STPTnext = 13 Or STPTnext = 14 _
                                Or STPTnext = 15 Or STPTnext = 16 Or STPTnext = 17 Or STPTnext = 18 Or STPTnext = 19 Or STPTnext = 20 _
                                Or STPTnext = 21 Or STPTnext = 22 Or STPTnext = 23 Or STPTnext = 24 Or STPTnext = 25 Then
                                    objGrafic.DrawRectangle(pnRoute, STPTx - 5, STPTy - 5, 8, 8)
                                    If blnSTPTnr Then
                                        objGrafic.DrawString(Stptnr + 1, FontStpt, fillB, STPTx, STPTy - FontStpt.Height - 2)
                                    End If
                                    swDeliver = True
                                Else
                                    objGrafic.DrawEllipse(pnRoute, STPTx - 4, STPTy - 4, 8, 8)
                                    If blnSTPTnr Then
                                        objGrafic.DrawString(Stptnr + 1, FontStpt, fillB, STPTx, STPTy - FontStpt.Height - 2)
                                    End If
                                End If
                            Else
                                If STPTaction = 9 Or STPTaction = 10 Or STPTaction = 11 Or STPTaction = 12 Or STPTaction = 13 _
                                Or STPTaction = 14 Or STPTaction = 15 Or STPTaction = 16 Or STPTaction = 17 Or STPTaction = 18 _
                                Or STPTaction = 19 Or STPTaction = 20 Or STPTaction = 21 Or STPTaction = 22 Or STPTaction = 23 _
                                Or STPTaction = 24 Or STPTaction = 25 Then
                                    ' SeitenLaenge is the half-width. With 6, the inner triangle
                                    ' is 12 pixels wide with its apex 7 pixels above the point;
                                    ' with 8, a 16-pixel blue outline surrounds it.
                                    SeitenLaenge = 6
                                    objGrafic.DrawLine(pnRoute, STPTx, STPTy - SeitenLaenge - 1, STPTx + SeitenLaenge, STPTy + SeitenLaenge)
                                    objGrafic.DrawLine(pnRoute, STPTx - SeitenLaenge, STPTy + SeitenLaenge, STPTx + SeitenLaenge, STPTy + SeitenLaenge)
                                    objGrafic.DrawLine(pnRoute, STPTx, STPTy - SeitenLaenge, STPTx - SeitenLaenge, STPTy + SeitenLaenge)
                                    ' der Rand
                                    SeitenLaenge = 8
                                    objGrafic.DrawLine(Pens.Blue, STPTx, STPTy - SeitenLaenge - 1, STPTx + SeitenLaenge, STPTy + SeitenLaenge)
                                    objGrafic.DrawLine(Pens.Blue, STPTx - SeitenLaenge, STPTy + SeitenLaenge, STPTx + SeitenLaenge, STPTy + SeitenLaenge)
                                    objGrafic.DrawLine(Pens.Blue, STPTx, STPTy - SeitenLaenge, STPTx - SeitenLaenge, STPTy + SeitenLaenge)
                                Else
                                    objGrafic.DrawEllipse(pnRoute, STPTx - 4, STPTy - 4, 8, 8)
                                End If
                                If blnSTPTnr Then
                                    objGrafic.DrawString(Stptnr + 1, FontStpt, fillB, STPTx, STPTy - FontStpt.Height - 2)
                                End If
                            End If

                            ' Two consecutive action-7 waypoints are joined with the dashed pen,
                            ' and a 7 next to a 4 in either order gets no segment. Every other
                            ' pair gets the solid route pen.
                            If (STPTx <> 0 And STPTy <> 0) Then
                                If (xStp <> 0 And yStp <> 0) Then
                                    If STPTaction = 7 And STPTlast = 7 Then
                                        ' Mando dann nur die Linie
                                        objGrafic.DrawLine(pnLine, xStp, yStp, STPTx, STPTy)
                                    ElseIf STPTaction = 4 And STPTlast = 7 Then
                                    ElseIf STPTaction = 7 And STPTlast = 4 Then
                                    Else
                                        objGrafic.DrawLine(pnRoute, xStp, yStp, STPTx, STPTy)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next


Flugextrahier:
        Next Posi
        DisposeDrawingObjects(objGrafic, FontStpt, FontStptBold, pnLine, pnRoute, fillB, fillF)
        Return Map

    End Function
    ''' <summary>
    ''' Draws the 24 steerpoints of the active route, read from tblCampSTPT when cntDTC.blnCamp_TE
    ''' is set and from tblMissionSTPT otherwise. It follows the same marker and segment rules as
    ''' the package routes and adds track-dependent placement of the number labels. It does not
    ''' depend on FlightTable.
    ''' </summary>
    Private Function DrawMapStpt(ByVal Map As Bitmap) As Bitmap

        Dim FillColor As System.Drawing.Color
        Dim ColorB As System.Drawing.Color
        Dim totalI As Integer
        Dim totalF As Integer
        Dim objGrafic As System.Drawing.Graphics
        Dim fillB As System.Drawing.SolidBrush
        Dim fillF As System.Drawing.SolidBrush
        Dim pnLine As System.Drawing.Pen
        Dim pnRoute As System.Drawing.Pen
        Dim Dot As Single
        Dim dashv(5) As Single
        Dim Dashpr As Single()
        Dim STPTx As Integer
        Dim STPTy As Integer
        Dim STPTa As Integer
        Dim STPTn As Integer
        Dim STPTl As Integer
        Dim swDeliver As Boolean
        Dim SeitenLaenge As Integer
        Dim FontStpt As Font
        Dim FontStptBold As Font
        Dim xStp As Integer
        Dim yStp As Integer

        objGrafic = Graphics.FromImage(Map)

        ColorB = Color.White
        FillColor = Color.Magenta

        ' The route contrasts with the background: black on a white map, white otherwise.
        If chbWhiteMap.Checked Then
            ColorB = Color.Black
        Else
            ColorB = Color.White
        End If
        fillB = New System.Drawing.SolidBrush(ColorB)
        fillF = New System.Drawing.SolidBrush(FillColor)
        pnLine = New Pen(ColorB, 2)
        pnRoute = New Pen(ColorB, 2)
        Dot = 6
        dashv(0) = Dot
        dashv(1) = Dot
        dashv(2) = Dot
        dashv(3) = Dot
        dashv(4) = Dot
        dashv(5) = Dot
        Dashpr = dashv
        pnLine.DashPattern = Dashpr


        ' The zoom bands match the package routes, but route widths on large maps are one pixel
        ' wider; for example, zoom 1.2 gives a 5-pixel route.
        If blnLargeMap Then
            If MapZoom < 1.5 Then
                FontSize = 28
                pnRoute.Width = 5
            ElseIf MapZoom < 2.5 Then
                FontSize = 28
                pnRoute.Width = 4
            ElseIf MapZoom < 3.5 Then
                FontSize = 24
                pnRoute.Width = 3
            ElseIf MapZoom < 4.0 Then
                FontSize = 24
                pnRoute.Width = 2
            Else
                FontSize = 20
                pnRoute.Width = 1
            End If

        Else
            If MapZoom < 2.0 Then
                FontSize = 14
                pnRoute.Width = 3
            ElseIf MapZoom < 3.0 Then
                FontSize = 12
                pnRoute.Width = 2
            Else
                FontSize = 10
                pnRoute.Width = 1
            End If
        End If


        pnLine.Width = pnRoute.Width

        FontStpt = New Font(FF, FontSize, FontStyle.Regular)
        FontStptBold = New Font(FF, FontSize, FontStyle.Bold)

        swDeliver = False

        '=========================
        ' Zeichnen der Package STPT
        '=========================

        For Posi As Integer = 0 To 23
            ' In this method STPTy ends up holding the horizontal pixel and STPTx the vertical
            ' one, so the previous position is saved as xStp = STPTy and yStp = STPTx.
            xStp = STPTy
            yStp = STPTx

            If cntDTC.blnCamp_TE Then
                ' nur Waypoint anzeigen
                STPTx = tblCampSTPT(Posi).FalconX
                STPTy = tblCampSTPT(Posi).FalconY
                ' totalI is the previous steerpoint's track (0 for the first) and totalF the
                ' current one. Both decide where the number label goes.
                If Posi = 0 Then
                    totalI = 0
                    totalF = Convert.ToInt32(tblCampSTPT(Posi).Track)
                Else
                    totalI = Convert.ToInt32(tblCampSTPT(Posi - 1).Track)
                    totalF = Convert.ToInt32(tblCampSTPT(Posi).Track)
                End If
                STPTa = tblCampSTPT(Posi).Action
                ' Posi never reaches 24 in this loop, so the successor's action is always read,
                ' including entry 24 when Posi is 23. Both tables must therefore hold at least 25
                ' entries.
                If Posi <> 24 Then
                    STPTn = tblCampSTPT(Posi + 1).Action
                Else
                    STPTn = -1
                End If
            Else
                STPTx = tblMissionSTPT(Posi).FalconX
                STPTy = tblMissionSTPT(Posi).FalconY
                If Posi = 0 Then
                    totalI = 0
                    totalF = Convert.ToInt32(tblMissionSTPT(Posi).Track)
                Else
                    totalI = Convert.ToInt32(tblMissionSTPT(Posi - 1).Track)
                    totalF = Convert.ToInt32(tblMissionSTPT(Posi).Track)
                End If
                STPTa = tblMissionSTPT(Posi).Action
                If Posi <> 24 Then
                    STPTn = tblMissionSTPT(Posi + 1).Action
                Else
                    STPTn = -1
                End If
            End If
            If Posi > 0 Then
                If cntDTC.blnCamp_TE Then
                    STPTl = tblCampSTPT(Posi - 1).Action
                Else
                    STPTl = tblMissionSTPT(Posi - 1).Action
                End If
            End If

            ' A steerpoint at 0,0 is skipped entirely. Otherwise FalconY becomes the horizontal
            ' pixel and FalconX the flipped vertical one, the same mapping as the airstrips.
            If STPTy = 0 And STPTx = 0 Then
            Else
                STPTy = STPTy / FeetPerPixel
                STPTx = (CampH - STPTx) / FeetPerPixel


                If blnMapBuilding Then
                    objGrafic.FillRectangle(fillB, STPTy - 1, STPTx - 1, 1, 1)
                Else

                    ' Markers follow the package rules: a double square at the start, a square
                    ' where the next action is 9 to 25 while swDeliver is False, then triangles or
                    ' circles.
                    If Posi = 0 Then
                        objGrafic.DrawRectangle(pnRoute, STPTy - 4, STPTx - 4, 8, 8)   ' Start
                        objGrafic.DrawRectangle(Pens.Blue, STPTy - 5, STPTx - 5, 10, 10)   ' Start
                    Else
                        If swDeliver = False Then
                            If STPTn = 9 Or STPTn = 10 Or STPTn = 11 Or STPTn = 12 Or STPTn = 13 Or STPTn = 14 Or STPTn = 15 Or STPTn = 16 Or STPTn = 17 Or STPTn = 18 Or STPTn = 19 Or STPTn = 20 Or STPTn = 21 Or STPTn = 22 Or STPTn = 23 Or STPTn = 24 Or STPTn = 25 Then
                                objGrafic.DrawRectangle(pnRoute, STPTy - 5, STPTx - 5, 8, 8)
                                swDeliver = True
                            Else
                                objGrafic.DrawEllipse(pnRoute, STPTy - 4, STPTx - 4, 8, 8)
                            End If
                        Else
                            If STPTa = 9 Or STPTa = 10 Or STPTa = 11 Or STPTa = 12 Or STPTa = 13 Or STPTa = 14 Or STPTa = 15 Or STPTa = 16 Or STPTa = 17 Or STPTa = 18 Or STPTa = 19 Or STPTa = 20 Or STPTa = 21 Or STPTa = 22 Or STPTa = 23 Or STPTa = 24 Or STPTa = 25 Then
                                SeitenLaenge = 6
                                objGrafic.DrawLine(pnRoute, STPTy, STPTx - SeitenLaenge - 1, STPTy + SeitenLaenge, STPTx + SeitenLaenge)
                                objGrafic.DrawLine(pnRoute, STPTy - SeitenLaenge, STPTx + SeitenLaenge, STPTy + SeitenLaenge, STPTx + SeitenLaenge)
                                objGrafic.DrawLine(pnRoute, STPTy, STPTx - SeitenLaenge, STPTy - SeitenLaenge, STPTx + SeitenLaenge)
                                ' der Rand
                                SeitenLaenge = 8
                                objGrafic.DrawLine(Pens.Blue, STPTy, STPTx - SeitenLaenge - 1, STPTy + SeitenLaenge, STPTx + SeitenLaenge)
                                objGrafic.DrawLine(Pens.Blue, STPTy - SeitenLaenge, STPTx + SeitenLaenge, STPTy + SeitenLaenge, STPTx + SeitenLaenge)
                                objGrafic.DrawLine(Pens.Blue, STPTy, STPTx - SeitenLaenge, STPTy - SeitenLaenge, STPTx + SeitenLaenge)
                            Else
                                objGrafic.DrawEllipse(pnRoute, STPTy - 4, STPTx - 4, 8, 8)
                            End If
                        End If

                        If blnSTPTnr Then
                            ' Labels move left of the marker when the inbound track is 190 to 249
                            ' or the outbound track is 10 to 59. Labels 1 to 9 shift by one font
                            ' size and two-digit labels by 1.5, so with FontSize 12 label 10
                            ' starts 18 pixels left of the point.
                            If (totalI >= 190 And totalI < 250) Or (totalF >= 10 And totalF < 60) Then
                                If Posi <= 8 Then
                                    objGrafic.DrawString(Posi + 1, FontStpt, fillB, STPTy - FontStpt.Size, STPTx - FontStpt.Height - 2)
                                Else
                                    objGrafic.DrawString(Posi + 1, FontStpt, fillB, STPTy - 1.5F * FontStpt.Size, STPTx - FontStpt.Height - 2)
                                End If
                            Else
                                objGrafic.DrawString(Posi + 1, FontStpt, fillB, STPTy, STPTx - FontStpt.Height - 2)
                            End If
                        End If
                        ' A previous steerpoint at 0,0 leaves xStp or yStp at 0 and suppresses the
                        ' segment. The dashed, omitted and solid segment rules match the package
                        ' routes.
                        If STPTy <> 0 And STPTx <> 0 Then     ' Nur zeichnen wenn Koordinaten vorhanden

                            If xStp <> 0 And yStp <> 0 Then
                                If STPTa = 7 And STPTl = 7 Then
                                    ' Mando dann nur die Linie
                                    objGrafic.DrawLine(pnLine, xStp, yStp, STPTy, STPTx)
                                ElseIf STPTa = 4 And STPTl = 7 Then
                                ElseIf STPTa = 7 And STPTl = 4 Then
                                Else
                                    objGrafic.DrawLine(pnRoute, xStp, yStp, STPTy, STPTx)   ' Route zeichnen
                                End If
                            End If
                        End If
                    End If
                End If
            End If


        Next Posi
        DisposeDrawingObjects(objGrafic, FontStpt, FontStptBold, pnLine, pnRoute, fillB, fillF)
        Return Map

    End Function

    ''' <summary>
    ''' Disposes each passed object in order and passes over Nothing entries, so callers can release
    ''' everything they created in one call.
    ''' </summary>
    Private Sub DisposeDrawingObjects(ByVal ParamArray items() As IDisposable)
        For Each item As IDisposable In items
            If item IsNot Nothing Then item.Dispose()
        Next
    End Sub
#End Region


End Class
