' Draws overlay layers onto the campaign map and handles the main form's map option controls. The
' tanker and JSTAR routines take a bitmap, convert campaign feet to pixels with the shared
' FeetPerPixel and CampH, paint onto it and return the same bitmap. DrawRuler recalculates
' FeetPerPixel from the ruler bitmap, sets the legend label colours and hands a new image to
' cntMap. DrawSelTcn paints a navaid range circle onto a copy of the displayed image. The
' selection handlers turn checkbox states into shared flags, store cntMap.Origin in MapPoint and
' then call Draw.
Imports WeaponDeliveryPlanner.MathExtension
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.IO
Imports BMS.Dted
Imports System.Drawing.Text
Imports DTLink
Imports System.Windows.Forms
Imports BMSUtils
Imports NEWMATSubs

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    'Global Declarations
    'Navigation Aids

    Private Function DrawMapTankerTracks(ByVal Map As Bitmap) As Bitmap
        ' Paints every on-station tanker track as a filled, dash-dot outlined quadrilateral,
        ' labelled with name, channel and time window, onto the given bitmap and returns the same
        ' bitmap. Track corners and centre arrive in campaign feet and are turned into pixels
        ' here.
        Dim MapDC As Graphics = Graphics.FromImage(Map)
        ' The fill slider value becomes the alpha channel, so the track fill is more see-through
        ' at lower settings.
        Dim Opa As Integer = trbFill.Value
        Dim penColor As Color = Color.DarkGreen
        Dim Back As Color = Color.FromArgb(Opa, 0, 100, 0)
        ' A white map gets blue lines and fill, because the default dark green would not stand out
        ' against it.
        If chbWhiteMap.Checked Then
            penColor = Color.Blue
            Back = Color.FromArgb(Opa, 0, 0, 255)
        Else
            penColor = Color.DarkGreen
            Back = Color.FromArgb(Opa, 0, 100, 0)
        End If
        Dim brushB As SolidBrush = New SolidBrush(penColor)
        Dim backB As SolidBrush = New SolidBrush(Back)
        Dim P1 As New Pen(penColor, 2)
        ' FontSize is not declared in this method, so the size chosen here stays in that shared
        ' member after the method returns. Lower zoom values pick larger text and thicker lines,
        ' and the large map uses larger fonts than the normal one at every zoom step.
        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FontSize = 28
                P1.Width = 6
            ElseIf MapZoom < 3 Then
                FontSize = 24
                P1.Width = 3
            Else
                FontSize = 20
                P1.Width = 2
            End If
        Else
            If MapZoom < 2 Then
                FontSize = 14
                P1.Width = 3
            ElseIf MapZoom < 3 Then
                FontSize = 12
                P1.Width = 2
            Else
                FontSize = 10
                P1.Width = 1
            End If
        End If
        P1.DashStyle = DashStyle.DashDot
        Dim drawFont As Font = New Font(FF, FontSize, FontStyle.Regular)
        Dim drawFontB As Font = New Font(FF, FontSize, FontStyle.Bold)
        Dim Name As String
        Dim topStartX As Integer
        Dim topStartY As Integer
        Dim topEndX As Integer
        Dim topEndY As Integer
        Dim botStartX As Integer
        Dim botStartY As Integer
        Dim botEndX As Integer
        Dim botEndY As Integer
        Dim DC As Point
        ' With no flights loaded, the objects created so far are released and the map is returned
        ' untouched.
        If FlightNR = 0 Then DisposeDrawingObjects(MapDC, brushB, backB, P1, drawFont, drawFontB) : Return Map
        Dim std As Integer
        Dim edt As Integer
        ' An out-of-range flight or steerpoint index raises an exception that is swallowed here,
        ' so drawing continues with std and edt left at zero.
        Try
            std = FlightTable(SelFlightNr).waypoints(0).Depart
            edt = FlightTable(SelFlightNr).waypoints(SelFlightArrStpt).Arrive
        Catch ex As Exception
        End Try
        For i As Integer = 0 To TankerNR - 1
            If tblTankerTrack(i).OnStation = False Then Continue For
            ' X is divided straight into pixels, but Y is subtracted from CampH first because
            ' bitmap rows grow downward. For example, CampH 1,000,000, Y 200,000 and FeetPerPixel
            ' 250 give row (1,000,000 - 200,000) / 250 = 3200.
            topStartX = CInt(CDbl(tblTankerTrack(i).FalconX_1) / FeetPerPixel)
            topStartY = CInt((CampH - CDbl(tblTankerTrack(i).FalconY_1)) / FeetPerPixel)
            topEndX = CInt(CDbl(tblTankerTrack(i).FalconX_2) / FeetPerPixel)
            topEndY = CInt((CampH - CDbl(tblTankerTrack(i).FalconY_2)) / FeetPerPixel)
            botStartX = CInt(CDbl(tblTankerTrack(i).FalconX_3) / FeetPerPixel)
            botStartY = CInt((CampH - CDbl(tblTankerTrack(i).FalconY_3)) / FeetPerPixel)
            botEndX = CInt(CDbl(tblTankerTrack(i).FalconX_4) / FeetPerPixel)
            botEndY = CInt((CampH - CDbl(tblTankerTrack(i).FalconY_4)) / FeetPerPixel)
            ' The polygon joins its vertices in the order listed, so the shape depends on the
            ' order in which the four corners are stored in the track record.
            Dim P() As Point = {New Point(topStartX, topStartY), New Point(topEndX, topEndY), New Point(botStartX, botStartY), New Point(botEndX, botEndY)}
            ' In map-building mode only the labels are drawn. The filled track shapes are left
            ' out.
            If blnMapBuilding = False Then
                MapDC.FillPolygon(backB, P)
                MapDC.DrawPolygon(P1, P)
            End If

            'Show name
            Dim DrawText1 As String
            Dim DrawText2 As String
            Dim DrawText3 As String
            Dim Text As String
            DC.X = CInt(CDbl(tblTankerTrack(i).CenterX) / FeetPerPixel)
            DC.Y = CInt((CampH - CDbl(tblTankerTrack(i).CenterY)) / FeetPerPixel)
            ' The last three characters of each formatted time are stripped off before the times
            ' are shown as a range.
            DrawText1 = L.GetTime(tblTankerTrack(i).Time1)
            DrawText1 = Mid$(DrawText1, 1, DrawText1.Length - 3)
            DrawText2 = L.GetTime(tblTankerTrack(i).Time2)
            DrawText2 = Mid$(DrawText2, 1, DrawText2.Length - 3)
            DrawText3 = tblTankerTrack(i).Tcn
            ' The last character of the TACAN string is dropped, and the rest is read as a number.
            DrawText3 = Mid$(DrawText3, 1, DrawText3.Length - 1)
            Dim Char1 As Integer
            ' Worked example: Tcn "12X" becomes "12", which is 12 and below 64, so 63 is added and
            ' the label reads "75Y". A value that is not numeric falls back to 29, which becomes
            ' 92.
            If IsNumeric(DrawText3) Then Char1 = CInt(DrawText3) Else Char1 = 29 'Numeric Value
            If Char1 >= 64 Then Char1 -= 63 Else Char1 += 63 'Subtract 63 with upper ASCII, Add 63 with lower ASCII
            DrawText3 = Char1 & "Y"
            Name = tblTankerTrack(i).Name & "/" & DrawText3
            Text = Name & vbNewLine & DrawText1 & " - " & DrawText2
            ' The text starts 10 pixels up and left of the track centre, so the two label lines
            ' sit over the middle of the shape.
            MapDC.DrawString(Text, drawFont, brushB, DC.X - 10, DC.Y - 10)
        Next
        DisposeDrawingObjects(MapDC, brushB, backB, P1, drawFont, drawFontB)
        Return Map
    End Function

    ''' <summary>
    ''' Marks each on-station JSTAR at its centre point. When the JSTAR checkbox is ticked, it also
    ''' draws a translucent magenta circle of the maximum JSTAR range around each one. The bitmap is
    ''' returned after drawing.
    ''' </summary>
    Private Function DrawMapJstarTracks(ByVal Map As Bitmap) As Bitmap
        Dim MapDC As Graphics = Graphics.FromImage(Map)
        ' Half of the fill slider is used as alpha, so these range circles are fainter than tanker
        ' tracks at the same setting.
        Dim Opa As Integer = CInt(trbFill.Value / 2)
        Dim penColor As Color = Color.Magenta
        Dim Back As Color = Color.FromArgb(Opa, 255, 0, 255)
        Dim brushB As SolidBrush = New SolidBrush(penColor)
        Dim backB As SolidBrush = New SolidBrush(Back)
        Dim P1 As New Pen(penColor, 2)
        Dim topStartX As Integer
        Dim topStartY As Integer
        Dim DC As Point

        Dim I As Integer
        For I = 0 To tblJSTARTrack.Length - 1
            If tblJSTARTrack(I).OnStation = False Then Continue For
            topStartX = CInt(tblJSTARTrack(I).CenterX)
            topStartY = CInt(tblJSTARTrack(I).CenterY)
            ' A centre of exactly (0,0) is taken as unset and skipped. The check is made on the
            ' raw feet values, before they are converted to pixels.
            If topStartX = 0 And topStartY = 0 Then Continue For
            topStartX = CInt(topStartX / FeetPerPixel)
            topStartY = CInt((CampH - topStartY) / FeetPerPixel)

            ' A black 2-pixel square with a single filled pixel inside marks the station position.
            MapDC.DrawRectangle(Pens.Black, topStartX - 2, topStartY - 2, 2, 2)
            MapDC.FillRectangle(brushB, topStartX - 1, topStartY - 1, 1, 1)

            If chbJstars.Checked Then
                ' The range goes from the JSTAR range setting to feet through P.NM_TO_FT, then to
                ' pixels through FeetPerPixel. The result is used as the circle's radius.
                Dim JstarRange As Single = CSng(MaxJstarRange * P.NM_TO_FT / FeetPerPixel)
                DC.X = CInt((topStartX - JstarRange))
                DC.Y = CInt((topStartY - JstarRange))
                ' The bounding box is the centre minus the radius, with a width and height of
                ' twice the radius. For example, centre (500,400) and radius 50 give a 100x100 box
                ' at (450,350).
                Dim rect As New Rectangle(DC.X, DC.Y, CInt((JstarRange * 2)), CInt((JstarRange * 2)))
                MapDC.FillEllipse(backB, rect)
                MapDC.DrawEllipse(P1, rect)
            End If
        Next
        DisposeDrawingObjects(MapDC, brushB, backB, P1)
        Return Map
    End Function
    ''' <summary>
    ''' Rebuilds the map image from bitRuler once a theater is loaded and the map view is selected.
    ''' It resets the scale and legend colours, then gives the new image to cntMap at the current
    ''' zoom and origin.
    ''' </summary>
    Private Sub DrawRuler()
        If blnLoaded = False Then Exit Sub
        If blnTheaters = False Then Exit Sub
        If strSelectionFlag <> "MAP" Then Exit Sub

        ' The wait cursor stays on until the end of the method, where it is switched back to the
        ' arrow.
        Me.Cursor = Cursors.WaitCursor
        picMapH = bitRuler.Height 'Calculate the map's Height
        picMapW = bitRuler.Width 'Calculate the map's Width
        ' FeetPerPixel is shared with the tanker, JSTAR and navaid drawing code. It is the theater
        ' height divided by the bitmap height, so CampH 1,000,000 over 4000 rows gives 250 feet
        ' per pixel. When CampH is zero, a fixed height is used instead, which keeps FeetPerPixel
        ' from becoming zero and breaking the later divisions.
        If CampH = 0 Then FeetPerPixel = 3358699.5# / picMapH Else FeetPerPixel = CampH / picMapH
        Dim bitMap As Bitmap = New Bitmap(bitRuler, picMapW, picMapH)
        Dim MapDC As Graphics = Graphics.FromImage(bitMap)
        MapDC.InterpolationMode = InterpolationMode.HighQualityBicubic

        'DL Color
        Dim ColorDL As Color = Color.FromArgb(77, 54, 126)
        Dim ColorDLnone As Color = Color.Lime
        Dim ColorWaypointSTPT As Color = Color.Lime
        Dim ColorWaypoint As Color = Color.Lime
        Dim ColorWaypointP As Color = Color.Magenta
        Dim ColorWaypointSEAD As Color = Color.Red
        Dim ColorWaypointJSTAR As Color = Color.Magenta
        Dim ColorTankerTrack As Color = Color.LightGreen
        Dim ColorTanker1 As Color = Color.Green
        Dim ColorTanker2 As Color = Color.Blue
        Dim ColorTextName As Color = Color.White
        Dim ColorTextTxt As Color = Color.White
        'Path Color
        Dim ColorPathDefault As Color = Color.LightBlue
        Dim ColorPathWhite As Color
        Dim ColorPathRed As Color = Color.Magenta 'Default NonSim Direct Path Color
        Dim ColorPath As Color
        ' blnVersion decides the colour of the direct path, and that colour also reaches the
        ' thread legend label below.
        If blnVersion Then ColorPath = Color.Yellow Else ColorPath = Color.Red 'Default Sim Direct Path Color
        'Grid Color
        Dim ColorGrid As Color
        ' Text, waypoint and grid colours are swapped for a white map so they stay readable on a
        ' light background.
        If chbWhiteMap.Checked Then
            ColorWaypointSTPT = Color.Lime
            ColorWaypoint = Color.Blue
            ColorTextName = Color.Gray
            ColorTextTxt = Color.LightGray
            ColorPathDefault = Color.LightBlue
            ColorPathWhite = Color.Blue
            ColorGrid = Color.Gray
        Else
            ColorWaypointSTPT = Color.LightYellow
            ColorWaypoint = Color.Blue
            ColorTextName = Color.White
            ColorTextTxt = Color.LightGray
            ColorPathDefault = Color.Black
            ColorPathWhite = Color.DarkGreen
            ColorGrid = Color.Black
        End If
        'Text Colors
        Dim DrawBrushA As Brush = New SolidBrush(ColorDL)
        Dim DrawBrushB As Brush = New SolidBrush(ColorWaypointSTPT)
        Dim DrawBrushC As Brush = New SolidBrush(ColorWaypoint)
        Dim DrawBrushD As Brush = New SolidBrush(ColorTextName)
        Dim DrawBrushE As Brush = New SolidBrush(ColorTextName)
        Dim DrawBrushP As Brush = New SolidBrush(ColorWaypointSEAD)
        Dim DrawBrushP0 As Brush = New SolidBrush(ColorWaypointJSTAR)
        Dim DrawBrushS As Brush = New SolidBrush(ColorTankerTrack)
        Dim DrawBrushS1 As Brush = New SolidBrush(ColorTanker1)
        Dim DrawBrushS2 As Brush = New SolidBrush(ColorTanker2)
        Dim DrawBrushP1 As Brush = New SolidBrush(ColorWaypointP)
        Dim DrawBrushPD As Brush = New SolidBrush(ColorPathDefault)
        Dim DrawBrushIP As Brush = New SolidBrush(ColorPath)
        Dim DrawBrushWT As Brush = New SolidBrush(ColorPathWhite)
        Dim DrawBrushTxT As Brush = New SolidBrush(ColorPathRed)
        'Line Type
        Dim PenA As New Pen(ColorWaypointP, 2)
        Dim PenB As New Pen(ColorWaypointSEAD, 2)
        Dim PenC As New Pen(ColorWaypointJSTAR, 2)
        Dim PenD As New Pen(ColorTankerTrack, 2)
        Dim PenE As New Pen(ColorTanker1, 2)
        Dim PenF As New Pen(ColorTanker2, 2)
        Dim PenG As New Pen(ColorTextTxt, 2)
        Dim PenH As New Pen(ColorPath, 2)
        Dim PenI As New Pen(ColorPathWhite, 2)
        Dim PenJ As New Pen(ColorPathRed, 2)
        Dim PenK As New Pen(ColorGrid, 1)
        ' The legend labels are tinted to match the path, SEAD, tanker and JSTAR colours picked
        ' above, so the on-screen key follows the current colour scheme.
        lblColorThread.BackColor = ColorPath
        lblColorDtc.BackColor = ColorWaypointSEAD
        lblColorNoRad.BackColor = ColorTanker1
        lblColorOwnSide.BackColor = ColorTanker2
        lblColorJstar.BackColor = ColorPathRed
        ' This FontSize is local, unlike the shared one set by the tanker drawing. Lower zoom
        ' values get larger text and wider pens, and in this method both map sizes use the same
        ' values.
        Dim FontSize As Integer = 10
        'Font Display
        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FontSize = 14
                PenA.Width = 3
                PenB.Width = 3
                PenC.Width = 3
                PenD.Width = 3
                PenE.Width = 3
                PenF.Width = 3
                PenG.Width = 3
                PenH.Width = 3
                PenI.Width = 3
            ElseIf MapZoom < 3 Then
                FontSize = 12
                PenA.Width = 2
                PenB.Width = 2
                PenC.Width = 2
                PenD.Width = 2
                PenE.Width = 2
                PenF.Width = 2
                PenG.Width = 2
                PenH.Width = 2
                PenI.Width = 2
            Else
                FontSize = 10
                PenA.Width = 1
                PenB.Width = 1
                PenC.Width = 1
                PenD.Width = 1
                PenE.Width = 1
                PenF.Width = 1
                PenG.Width = 1
                PenH.Width = 1
                PenI.Width = 1
            End If
        Else
            If MapZoom < 2 Then
                FontSize = 14
                PenA.Width = 3
                PenB.Width = 3
                PenC.Width = 3
                PenD.Width = 3
                PenE.Width = 3
                PenF.Width = 3
                PenG.Width = 3
                PenH.Width = 3
                PenI.Width = 3
            ElseIf MapZoom < 3 Then
                FontSize = 12
                PenA.Width = 2
                PenB.Width = 2
                PenC.Width = 2
                PenD.Width = 2
                PenE.Width = 2
                PenF.Width = 2
                PenG.Width = 2
                PenH.Width = 2
                PenI.Width = 2
            Else
                FontSize = 10
                PenA.Width = 1
                PenB.Width = 1
                PenC.Width = 1
                PenD.Width = 1
                PenE.Width = 1
                PenF.Width = 1
                PenG.Width = 1
                PenH.Width = 1
                PenI.Width = 1
            End If
        End If
        'Lines
        Dim DLPen As New Pen(ColorDL, 1)
        Dim DLLine As New Pen(ColorDL, 1)
        Dim DLSeading As New Pen(ColorWaypointSTPT, 1)
        Dim isRunway As New Pen(ColorTextTxt, 1)
        Dim ApTon As New Pen(ColorPathDefault, 2)
        Dim GridPen As New Pen(ColorPathDefault, 1)
        isRunway.DashStyle = DashStyle.Dash
        GridPen.DashStyle = DashStyle.Dash
        GridPen.DashCap = DashCap.Triangle
        PenI.DashStyle = DashStyle.DashDot
        Dim drawFont As Font = New Font(FF, FontSize, FontStyle.Regular)
        Dim drawFontB As Font = New Font(FF, FontSize, FontStyle.Bold)
        Dim DefaultTextFont As Font = New Font(FF, 8, FontStyle.Regular)

        ' A zoom below 1 is raised to 1 so the image is never shown smaller than the base zoom
        ' limit.
        If MapZoom < 1 Then MapZoom = 1
        cntMap.Image = bitMap
        ' The displayed scale is the user zoom times ZoomLimit, and cntMap.Origin is restored from
        ' MapPoint so the view keeps its pan position.
        cntMap.ZoomFactor = MapZoom * ZoomLimit
        cntMap.Origin = MapPoint

        DisposeDrawingObjects(MapDC, DrawBrushA, DrawBrushB, DrawBrushC, DrawBrushD, DrawBrushE, DrawBrushP, DrawBrushP0, DrawBrushS, DrawBrushS1, DrawBrushS2, DrawBrushP1, DrawBrushPD, DrawBrushIP, DrawBrushWT, DrawBrushTxT)
        DisposeDrawingObjects(PenA, PenB, PenC, PenD, PenE, PenF, PenG, PenH, PenI, PenJ, PenK, DLPen, DLLine, DLSeading, isRunway, ApTon, GridPen, drawFont, drawFontB, DefaultTextFont)
        bitMap.Dispose()
        ' A full collection is forced after the large bitmap and the many GDI objects are
        ' disposed.
        GC.Collect()
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Shows the range circle of the navaid at index TcnMouseCont as a translucent blue disc. It
    ''' draws onto a 32-bit copy of the current map image, and does nothing in map-building mode.
    ''' </summary>
    Private Sub DrawSelTcn()
        If blnMapBuilding = True Then Exit Sub
        Dim BackColor As Color = Color.FromArgb(trbFill.Value, 0, 0, 255)
        Dim LineColor As Color = Color.FromArgb(77, 54, 126)
        Dim Color0 As Color = Color.Black
        Dim TxtBackBrush As New SolidBrush(BackColor)
        Dim TxtLine As New Pen(LineColor, 1)

        Dim patternCloneRect As Bitmap = CType(cntMap.Image, Bitmap)
        Dim CloneRect As New Rectangle(0, 0, patternCloneRect.Width, patternCloneRect.Height)
        ' The current image is cloned into 32bpp RGB and copied again into a new bitmap, so the
        ' circle is painted onto a separate image rather than the one on display.
        Dim cloneBitmap As Bitmap = patternCloneRect.Clone(CloneRect, Imaging.PixelFormat.Format32bppRgb)
        Dim CloneImage As New Bitmap(cloneBitmap, patternCloneRect.Width, patternCloneRect.Height)
        cloneBitmap.Dispose()
        Dim DC As Graphics = Graphics.FromImage(CloneImage)
        Dim X As Integer
        Dim Y As Integer
        Dim Loc As Point
        Dim R As Integer
        ' The circle is drawn only if both grid coordinates are non-zero. A navaid with either
        ' coordinate at zero leaves the displayed map unchanged.
        If tblNavaids(TcnMouseCont).TcnGridX <> 0 And tblNavaids(TcnMouseCont).TcnGridY <> 0 Then
            ' The grid position is converted to feet through P.KM_TO_FT, and the range through
            ' P.NM_TO_FT. Both are then scaled to pixels with the same Y flip against CampH that
            ' the track drawing uses.
            X = CInt(tblNavaids(TcnMouseCont).TcnGridX * P.KM_TO_FT)
            Y = CInt(tblNavaids(TcnMouseCont).TcnGridY * P.KM_TO_FT)
            Dim Miles As Double = tblNavaids(TcnMouseCont).TcnRange * P.NM_TO_FT
            X = CInt(X / FeetPerPixel)
            Y = CInt((CampH - Y) / FeetPerPixel)
            R = CInt(Miles / FeetPerPixel)
            Loc.X = X - R
            Loc.Y = Y - R
            Dim rect As New Rectangle(Loc.X, Loc.Y, R * 2, R * 2)
            DC.FillEllipse(TxtBackBrush, rect)
            DC.Dispose()
            ' ZoomLimit is recalculated as the control width over the image width before the zoom
            ' factor is applied again. For example, a 1000-pixel control showing a 4000-pixel
            ' image gives 0.25.
            ZoomLimit = cntMap.Width / CloneImage.Width
            If MapZoom < 1 Then MapZoom = 1
            cntMap.Image = CloneImage
            cntMap.ZoomFactor = MapZoom * ZoomLimit
            cntMap.Origin = MapPoint
            patternCloneRect.Dispose()
            CloneImage.Dispose()
        Else
            DC.Dispose()
            CloneImage.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Sets the map options' starting state: most overlay flags and checkboxes on, track distance
    ''' off at a default of 3, and the label sub-options hidden until their parent option is ticked.
    ''' </summary>
    Private Sub MapAtStartup()
        btnAutoPPT.Enabled = False
        btnSaveBullseye.Enabled = False
        blnName = True
        blnSTPT = True
        blnSTPTnr = True
        blnTrkDist = True
        blnPPT = True
        blnPPTnr = True
        chbAptName.Visible = False
        chbIcao.Visible = False
        chbIata.Visible = False
        chbExtraLines.Visible = False
        chbShowBullsEyeCursor.Visible = False
        chbSTPT_Nr.Visible = False
        chbTrkDist.Visible = False
        numTrkDist.Visible = False
        chbPPT_Nr.Visible = False
        chbNavOffsets.Checked = True
        chbLine.CheckState = CheckState.Checked
        chbTankers.CheckState = CheckState.Checked
        chbSTPT.CheckState = CheckState.Checked
        chbSTPT_Nr.CheckState = CheckState.Checked
        chbTrkDist.CheckState = CheckState.Unchecked
        numTrkDist.Value = 3
        chbPPT.CheckState = CheckState.Checked
        chbTankers.CheckState = CheckState.Checked
        Recon()
        ' The cheat SAM display options are shown only when blnCheatSam is set.
        If blnCheatSam Then
            chbCheatSamNoSpot.Visible = True
            chbCheatSamOnMove.Visible = True
            chbCheatSamInActive.Visible = True
        Else
            chbCheatSamNoSpot.Visible = False
            chbCheatSamOnMove.Visible = False
            chbCheatSamInActive.Visible = False
        End If
        chbShowSamNoRadar.Visible = True
        chbShowSamOwnside.Visible = True
        ' The five element checkboxes start with no text and disabled.
        chbElm1.Text = ""
        chbElm2.Text = ""
        chbElm3.Text = ""
        chbElm4.Text = ""
        chbElm5.Text = ""
        chbElm1.Enabled = False
        chbElm2.Enabled = False
        chbElm3.Enabled = False
        chbElm4.Enabled = False
        chbElm5.Enabled = False
    End Sub
    ''' <summary>
    ''' Switches between normal mode and map-building mode by flipping blnMapBuilding, the button
    ''' caption and the export and grid controls. It then redraws.
    ''' </summary>
    Private Sub MapBuildingSelection()
        If blnMapBuilding = True Then
            btnMapBuilding.Text = "  Switch to  Map Building"
            btnSavePng.Visible = False
            blnMapBuilding = False
            ' Leaving map-building mode unticks the grid and the transparency and enlargement
            ' options as well as hiding them, so their settings do not carry over into normal
            ' mode.
            chbGrid.CheckState = CheckState.Unchecked
            chbFineGrid.Visible = False
            chbNumbers.Visible = False
            chbPreventEnlarge.Checked = False
            chbPreventEnlarge.Visible = False
            chbTranspartent.Checked = False
            chbTranspartent.Visible = False
        Else
            btnMapBuilding.Text = "  Switch to  Normal Mode"
            btnSavePng.Visible = True
            blnMapBuilding = True
            chbGrid.Visible = True
            chbFineGrid.Visible = True
            chbNumbers.Visible = True
            chbPreventEnlarge.Checked = True
            chbPreventEnlarge.Visible = True
            chbTranspartent.Checked = True
            chbTranspartent.Visible = True
        End If
        ' The current pan origin is saved into MapPoint before redrawing, because the drawing code
        ' puts cntMap.Origin back from MapPoint. Every selection handler below follows the same
        ' pattern.
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub
    ''' <summary>
    ''' Fills the text colour list with three fixed choices, clearing it first so that repeated
    ''' calls do not add duplicates.
    ''' </summary>
    Private Sub TextColors()
        cboTextColor.Items.Clear()
        cboTextColor.Items.Add("White")
        cboTextColor.Items.Add("Black")
        cboTextColor.Items.Add("ONC")
    End Sub
    Private Sub GridSelection()
        If chbGrid.CheckState = CheckState.Checked Then
            blnGrid = True
        Else
            blnGrid = False
        End If
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub
    ''' <summary>
    ''' Airport labels are offered while either airports or airstrips are shown. Turning both off
    ''' hides and disables the name, ICAO and IATA options.
    ''' </summary>
    Private Sub AptSelection()
        If chbApt.Checked Or chbAirstrips.Checked Then
            blnApt = True
            chbAptName.Visible = True
            chbIcao.Visible = True
            chbIata.Visible = True
            chbAptName.Enabled = True
            chbIcao.Enabled = True
            chbIata.Enabled = True
        Else
            blnApt = False
            chbAptName.Visible = False
            chbIcao.Visible = False
            chbIata.Visible = False
            chbAptName.Enabled = False
            chbIcao.Enabled = False
            chbIata.Enabled = False
        End If
        Me.Refresh()
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub
    ''' <summary>
    ''' Keeps airport labelling to at most one of name, ICAO or IATA. Ticking one unticks the other
    ''' two, and unticking the current one leaves none selected. Any other Choice string clears all
    ''' three, and the map is redrawn only while airports are displayed.
    ''' </summary>
    Private Sub AptNameSelection(ByVal Choice As String)
        If Choice = "Name" Then
            If chbAptName.Checked Then
                blnName = True
                blnICAO = False
                blnIATA = False
                chbIcao.Checked = False
                chbIata.Checked = False
            Else
                blnName = False
            End If
        ElseIf Choice = "ICAO" Then
            If chbIcao.Checked Then
                blnName = False
                blnICAO = True
                blnIATA = False
                chbAptName.Checked = False
                chbIata.Checked = False
            Else
                blnICAO = False
            End If
        ElseIf Choice = "IATA" Then
            If chbIata.Checked Then
                blnName = False
                blnICAO = False
                blnIATA = True
                chbAptName.Checked = False
                chbIcao.Checked = False
            Else
                blnIATA = False
            End If
        Else
            chbAptName.Checked = False
            chbIcao.Checked = False
            chbIata.Checked = False
            blnName = False
            blnICAO = False
            blnIATA = False
        End If
        If blnApt Then
            MapPoint = cntMap.Origin
            Call Draw(False)
        End If
    End Sub
    ''' <summary>
    ''' Steerpoint number and track distance controls are visible only while steerpoints are shown.
    ''' </summary>
    Private Sub STPTSelection()
        If chbSTPT.CheckState = CheckState.Checked Then
            blnSTPT = True
            chbSTPT_Nr.Visible = True
            chbTrkDist.Visible = True
            numTrkDist.Visible = True
        Else
            blnSTPT = False
            chbSTPT_Nr.Visible = False
            chbTrkDist.Visible = False
            numTrkDist.Visible = False
        End If
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub
    Private Sub showSTPTnr()
        If chbSTPT_Nr.CheckState = CheckState.Checked Then
            blnSTPTnr = True
        Else
            blnSTPTnr = False
        End If
        ' The number flag is always stored, but a redraw happens only if steerpoints are on,
        ' because otherwise nothing on the map would change.
        If blnSTPT Then
            MapPoint = cntMap.Origin
            Call Draw(False)
        End If
    End Sub
    Private Sub ShowTrkDist()
        If chbTrkDist.CheckState = CheckState.Checked Then blnTrkDist = True Else blnTrkDist = False
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub
    ''' <summary>
    ''' The PPT number checkbox is visible only while PPTs are shown.
    ''' </summary>
    Private Sub PPTSelection()
        If chbPPT.CheckState = CheckState.Checked Then
            blnPPT = True
            chbPPT_Nr.Visible = True
        Else
            blnPPT = False
            chbPPT_Nr.Visible = False
        End If
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub
    Private Sub ShowPPTnr()
        If chbPPT_Nr.CheckState = CheckState.Checked Then
            blnPPTnr = True
        Else
            blnPPTnr = False
        End If
        ' As with steerpoint numbers, the map is redrawn only when PPTs are currently displayed.
        If blnPPT Then
            MapPoint = cntMap.Origin
            Call Draw(False)
        End If
    End Sub
    ''' <summary>
    ''' The line and tanker handlers read no state of their own. They only save the origin and
    ''' redraw, which leaves the drawing code to read the checkbox states directly.
    ''' </summary>
    Private Sub LineSelection()
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub
    Private Sub TankerSelection()
        MapPoint = cntMap.Origin
        Call Draw(False)
    End Sub
    ''' <summary>
    ''' The button caption holds the measure state. Switching on only sets the flag, while switching
    ''' off also hides the result labels and clears both point flags so the next measurement starts
    ''' at the first point again.
    ''' </summary>
    Private Sub Measure()
        If btnMeasure.Text = "Measure Off" Then
            btnMeasure.Text = "Measure On"
            blnMeasure = True
            Exit Sub
        End If
        btnMeasure.Text = "Measure Off"
        blnMeasure = False
        lblPoint1.Visible = False
        lblPoint2.Visible = False
        lblCoords1.Visible = False
        lblCoords2.Visible = False
        lblTrackDist.Visible = False
        blnPoint1 = False
        blnPoint2 = False
    End Sub
    ''' <summary>
    ''' One handler serves all five element checkboxes and redraws with Draw(True).
    ''' </summary>
    Private Sub chbElm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbElm5.Click, chbElm4.Click, chbElm3.Click, chbElm2.Click, chbElm1.Click
        Call Draw(True)
    End Sub

    ''' <summary>
    ''' Releases any number of drawing objects in one call, and skips Nothing entries so that
    ''' optional objects can be passed safely.
    ''' </summary>
    Private Sub DisposeDrawingObjects(ByVal ParamArray items() As IDisposable)
        For Each item As IDisposable In items
            If item IsNot Nothing Then item.Dispose()
        Next
    End Sub

End Class
