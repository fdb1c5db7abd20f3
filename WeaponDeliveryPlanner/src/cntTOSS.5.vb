' Renders a target-centred map view for the attack plan. Draw crops the theatre bitmap around the
' target at the current zoom and scales it to picSatView. It then overlays the mission or campaign
' steerpoints, the PPT circles, and the attack path to the target. That path runs from the IP or
' the VRP through the two offset points and the pull-up point. Painting, the zoom trackbar and
' ZoomLevel all lead to Draw, and becoming visible runs ProgramFlow. Draw reads shared class
' fields (decOrig_TGT, dblVRP, dblPUP, dblOA1, dblOA2, blnRef, blnCampTE, intZoomFactor) and the
' main form's tables, and ScalePointToMap turns map coordinates into pixels.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.IO

Partial Public Class cntTOSS
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds north, east and elevation as text, while STPT below holds numeric X, Y and Z.
    ''' </summary>
    Public Structure Coords
        Dim North As String
        Dim East As String
        Dim Elv As String
    End Structure

    Public Structure STPT
        Dim X As Double
        Dim Y As Double
        Dim Z As Double
    End Structure

    ''' <summary>
    ''' Moves Dist along bearing Brg and returns the new northing. Brg goes straight into Cos, so it
    ''' must be in radians, and a bearing of 0 moves fully north. A zero start coordinate returns 0,
    ''' because the string "0.000000" is converted to Double under Option Strict Off. A zero Dist
    ''' returns BeginN unchanged. Example: BeginN 1000, Brg π/2, Dist 500 gives Cos ≈ 0, so the
    ''' result stays about 1000.
    ''' </summary>
    Public Function NewPos_N(ByVal BeginN As Double, ByVal BeginE As Double, ByVal Brg As Double, _
                                 ByVal Dist As Integer) As Double

        Dim DeltaN As Double

        If BeginN = 0 Then
            NewPos_N = "0.000000"
            Exit Function
        ElseIf BeginE = 0 Then
            NewPos_N = "0.000000"
            Exit Function
        ElseIf Dist = 0 Then
            NewPos_N = BeginN
            Exit Function
        End If

        DeltaN = Cos(Brg) * Dist

        NewPos_N = BeginN + DeltaN

    End Function

    ''' <summary>
    ''' Easting counterpart of NewPos_N, using Sin, with the same zero guards. Calling both with the
    ''' same arguments yields the two parts of one move. Example: BeginE 2000, Brg π/2, Dist 500
    ''' gives Sin = 1, so the result is 2500.
    ''' </summary>
    Public Function NewPos_E(ByVal BeginN As Double, ByVal BeginE As Double, ByVal Brg As Double, _
                                 ByVal Dist As Integer) As Double

        Dim DeltaE As Double

        If BeginN = 0 Then
            NewPos_E = "0.000000"
            Exit Function
        ElseIf BeginE = 0 Then
            NewPos_E = "0.000000"
            Exit Function
        ElseIf Dist = 0 Then
            NewPos_E = BeginE
            Exit Function
        End If

        DeltaE = Sin(Brg) * Dist

        NewPos_E = BeginE + DeltaE

    End Function

    ''' <summary>
    ''' Writes strDocument to TOSS.txt in ProgramPath. CreateText truncates any existing file, and
    ''' any failure is shown in a message box instead of being raised to the caller.
    ''' </summary>
    Private Sub WriteTextFile()

        Dim fName As String

        'Set file name
        fName = ProgramPath & "\TOSS.txt"

        Try
            Using sw As StreamWriter = File.CreateText(fName)

                sw.Write(strDocument)

                sw.Flush()
                sw.Close()
                End Using
        Catch ex As Exception
            MsgBox("File could not be created or written to." & vbNewLine & _
                    "Please verify that the fName is correct, and that you have write permissions for the desired directory." & _
                    vbNewLine & vbNewLine & "Exception: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Runs ProgramFlow(False) each time the control is shown; hiding the control triggers nothing.
    ''' </summary>
    Private Sub cntTOSS_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then
            Call ProgramFlow(False)
        End If
    End Sub

    ''' <summary>
    ''' Paints without forcing, so Draw does nothing while pnlProfile is hidden.
    ''' </summary>
    Private Sub cntTOSS_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Draw(False)
    End Sub
    ''' <summary>
    ''' Builds the map image, shows it in picSatView and returns it. Nothing is returned when the
    ''' main form is not loaded, or when pnlProfile is hidden and Force is False. Force overrides
    ''' only the panel check.
    ''' </summary>
    Public Function Draw(ByRef Force As Boolean) As System.Drawing.Bitmap
        If Not fclsMain.blnLoaded Then Return Nothing

        Dim halfSize As Integer

        Dim mZoom As Double
        Dim mtop As Double
        Dim mleft As Double
        Dim mBitN As Integer
        Dim mBitW As Integer
        Dim mBitE As Integer
        Dim mBitS As Integer
        Dim mRect As Rectangle
        Dim pxlFormat As PixelFormat
        Dim b As Bitmap

        Dim f As Bitmap

        Dim g As Graphics

        Dim p1 As Pen
        Dim p2 As Pen
        Dim p3 As Pen

        Dim ptOA2 As System.Drawing.Point
        Dim gREFpntMAP As Point

        Dim i As Int32
        Dim FalX As Int32
        Dim FalY As Int32
        Dim pxx As Point
        Dim pxy As Point
        Dim an_old As Int32
        Dim an As Int32
        Dim an_new As Int32

        Dim intWPNextAction As Int32

        Dim ptCoor As Point
        Dim ptVRP As Point
        Dim ptPUP As Point
        Dim ptInit As Point

        Dim IPRng, VRPRng As Integer

        Dim PenColor As Color

        Dim ppt_pen As Pen
        Dim ppt_pos As Point
        Dim ppt_start As Point
        Dim PPTX As Integer
        Dim PPTY As Integer

        Dim font As Font

        Dim rangeNM As Double

        Dim radPXls As Integer

        Dim ptOA1 As System.Drawing.Point

        Dim Radius As Integer

        Dim prtTEXT1 As String

        Dim str_len As Integer


        If Not Me.pnlProfile.Visible AndAlso Not Force Then Return Nothing

        ' The wait cursor is set only after both early returns, so it is always reset to the arrow
        ' before the method returns.
        Me.Cursor = Cursors.WaitCursor

        'map center  
        halfSize = CInt(picSatView.Width / 2)

        'map zoom factor
        mZoom = picSatView.Width / intZoomFactor

        'map coordinates
        mtop = decOrig_TGT.Y + halfSize / mZoom
        ' These values put the target at pixel (halfSize, halfSize). Example: width 400 and
        ' intZoomFactor 50000 give mZoom 0.008 and halfSize 200, so the view spans 25000 units
        ' each side. A target at X 100000, Y 300000 gives mtop 325000 and mleft 75000.
        mleft = decOrig_TGT.X - halfSize / mZoom

        ptCoor.X = CInt(decOrig_TGT.X)
        ptCoor.Y = CInt(decOrig_TGT.Y)

        ptInit.X = CInt(decOrig_IP.X)
        ptInit.Y = CInt(decOrig_IP.Y)

        ptVRP.X = CInt(dblVRP.X)
        ptVRP.Y = CInt(dblVRP.Y)

        ptPUP.X = CInt(dblPUP.X)
        ptPUP.Y = CInt(dblPUP.Y)

        ptOA1.X = CInt(dblOA1.X)
        ptOA1.Y = CInt(dblOA1.Y)

        ptOA2.X = CInt(dblOA2.X)
        ptOA2.Y = CInt(dblOA2.Y)

        ' When the target X is zero, gREFpntMAP keeps its default of (0,0), and the final path
        ' line below still uses it.
        If ptCoor.X <> 0 Then gREFpntMAP = ScalePointToMap(mtop, mleft, ptCoor.Y, ptCoor.X, mZoom)

        Dim ptInitMap As Point
        Dim ptVRPMap As Point
        Dim ptPUPMap As Point
        Dim ptOA1Map As Point
        Dim ptOA2Map As Point

        ptInitMap = ScalePointToMap(mtop, mleft, ptInit.Y, ptInit.X, mZoom)
        ptVRPMap = ScalePointToMap(mtop, mleft, ptVRP.Y, ptVRP.X, mZoom)
        ptPUPMap = ScalePointToMap(mtop, mleft, ptPUP.Y, ptPUP.X, mZoom)
        ptOA1Map = ScalePointToMap(mtop, mleft, ptOA1.Y, ptOA1.X, mZoom)
        ptOA2Map = ScalePointToMap(mtop, mleft, ptOA2.Y, ptOA2.X, mZoom)

        'bestimmen des im TOSS fensters angezeigten kartenauschnittes
        'der TOSS Fenster zeigt immer +/- 2,5 NM von TGT
        IPRng = CInt(10 * C.NM_TO_FT * mZoom)
        VRPRng = CInt(5 * C.NM_TO_FT * mZoom)
        radPXls = CInt(2.5 * C.NM_TO_FT * mZoom)


        'calculate center of view in pxl
        mBitN = CInt(mleft / fclsMain.FeetPerPixel) 'Nach Norden scrollen
        ' The source row offset counts down from CampH, because bitmap rows grow downward while
        ' the Y coordinate grows upward. Width and height are the visible span in map units
        ' divided by FeetPerPixel. Clone needs this rectangle to lie inside bitThrMap.
        mBitW = CInt((fclsMain.CampH - mtop) / fclsMain.FeetPerPixel)
        mBitE = CInt(picSatView.Width / mZoom / fclsMain.FeetPerPixel)
        mBitS = CInt(picSatView.Height / mZoom / fclsMain.FeetPerPixel)

        'erzeuge ausschnitt aus tiff grosse des picturebox
        mRect = New Rectangle(mBitN, mBitW, mBitE, mBitS)

        'gleiches pixelformat
        pxlFormat = fclsMain.bitThrMap.PixelFormat

        'das Grafikformat von picSatView ist nicht mit dem tiff kompatibel, deshalb muss hier 
        'eine anpassung vorgenommen werden.
        b = fclsMain.bitThrMap.Clone(mRect, pxlFormat)

        ' The new Bitmap is a resized copy of the crop, so the crop can be released straight away.
        f = New System.Drawing.Bitmap(b, picSatView.Width, picSatView.Height)
        b.Dispose()

        'erzeugung graphic variable
        g = Graphics.FromImage(f)

        p1 = New Pen(Color.Red)
        p2 = New Pen(Color.Yellow)
        p3 = New Pen(Color.White)

        p1.DashStyle = Drawing2D.DashStyle.DashDot
        p2.DashStyle = Drawing2D.DashStyle.DashDot
        p3.DashStyle = Drawing2D.DashStyle.Dot

        'RADIUS CIRCLE
        Radius = CInt(Distance(decOrig_IP.X, decOrig_IP.Y, decOrig_TGT.X, decOrig_TGT.Y) / C.NM_TO_FT)

        'RADIUS CIRCLE
        Radius = CInt(Distance(decOrig_TGT.X, decOrig_TGT.Y, dblVRP.X, dblVRP.Y) / C.NM_TO_FT)


        an = 1
        PenColor = Nothing

        ' Black steerpoint marks go on the white map and white marks on the normal map.
        If fclsMain.chbWhiteMap.CheckState = CheckState.Checked Then
            PenColor = Color.Black
        Else
            PenColor = Color.White
        End If


        ppt_pen = New Pen(PenColor, 1)

        'LOOP FOR REDRAWING THE STPT ON THE MAP (blnIP cleared, so every draw marks the IP again)
        blnIP = False
        ' Reads rows 1 to 23, plus row an+1 for the next action, and stops at the first row whose
        ' coordinates are both zero.
        Do Until an = 24
            'SET POS COORDINATES FOR LAST SHOWN STPT
            pxx = pxy
            'SET ACTION-NUMBER FOR LAST STPT
            an_old = an_new

            'SCHLEIFE ZEICHNET NUR ECHTE MISSION STPTS 
            'if because there is also a campaign where no data comes in to the mission array
            If blnCampTE Then
                FalX = CInt(fclsMain.tblCampSTPT(an).FalconX)
                FalY = CInt(fclsMain.tblCampSTPT(an).FalconY)
                an_new = fclsMain.tblCampSTPT(an).Action
                'SET ACTION-NUMBER FOR NEXT STPT (NEEDED TO FIND IP)
                intWPNextAction = fclsMain.tblCampSTPT(an + 1).Action
            Else
                FalX = CInt(fclsMain.tblMissionSTPT(an).FalconX)
                FalY = CInt(fclsMain.tblMissionSTPT(an).FalconY)
                an_new = fclsMain.tblMissionSTPT(an).Action
                'SET ACTION-NUMBER FOR NEXT STPT (NEEDED TO FIND IP)
                intWPNextAction = fclsMain.tblMissionSTPT(an + 1).Action
            End If

            If FalX = 0 And FalY = 0 Then Exit Do

            pxy = ScalePointToMap(mtop, mleft, FalY, FalX, mZoom)

            ' The first steerpoint gets a double square: one in the map pen colour and an outer
            ' blue one.
            If an = 1 Then
                g.DrawRectangle(ppt_pen, pxy.X - 8, pxy.Y - 8, 16, 16)
                g.DrawRectangle(Pens.Blue, pxy.X - 10, pxy.Y - 10, 20, 20)
            Else
                'FOR ALL OTHER STPTs
                If blnIP = False Then
                    ' Only one steerpoint per draw gets a square here. It is the first one after
                    ' steerpoint 1 whose successor has action 14, 15, 17 or 18, and blnIP then
                    ' blocks any further squares. blnIP is cleared before the loop so each redraw
                    ' finds it again.
                    If intWPNextAction = 14 Or intWPNextAction = 15 Or intWPNextAction = 17 Or intWPNextAction = 18 Then
                        g.DrawRectangle(ppt_pen, pxy.X - 8, pxy.Y - 8, 16, 16)
                        blnIP = True
                    Else
                        g.DrawEllipse(ppt_pen, pxy.X - 8, pxy.Y - 8, 16, 16)
                    End If
                Else
                    g.DrawEllipse(ppt_pen, pxy.X - 8, pxy.Y - 8, 16, 16)
                End If
            End If

            '------------------------------------------------------------------------------------

            'DRAWING NUMBERS FOR EACH STPT
            font = New System.Drawing.Font(FontFamily.GenericSansSerif, 10, FontStyle.Regular)
            If fclsMain.chbWhiteMap.CheckState = CheckState.Checked Then
                ' Labels show an+1. Steerpoints with action 7 place the label below-left of the
                ' mark instead of below-right.
                If an_new = 7 Then
                    g.DrawString(an + 1, font, Brushes.Black, pxy.X - 10, pxy.Y + 8)
                Else
                    g.DrawString(an + 1, font, Brushes.Black, pxy.X + 5, pxy.Y + 5)
                End If
            Else
                If an_new = 7 Then
                    g.DrawString(an + 1, font, Brushes.White, pxy.X - 10, pxy.Y + 8)
                Else
                    g.DrawString(an + 1, font, Brushes.White, pxy.X + 5, pxy.Y + 5)
                End If
            End If
            font.Dispose()

            'LINES CONNECTING EVERY STPT
            If pxx.X <> 0 And pxx.Y <> 0 Then
                ' pxx holds the previous steerpoint's pixel. On the first pass it is (0,0), so no
                ' line is drawn. A line is also skipped when either pixel coordinate is zero, or
                ' when two consecutive steerpoints both have action 7.
                If Not (an_new = 7 And an_old = 7) Then g.DrawLine(ppt_pen, pxx.X, pxx.Y, pxy.X, pxy.Y)
            End If

            an += 1
        Loop

        '---------------------------------------------------------------
        '  Draw PPTs if available 
        '---------------------------------------------------------------
        an = 0
        ' Scans PPT rows 0 to 14 and skips rows whose coordinates are both zero.
        Do Until an = 15

            If blnCampTE Then
                PPTX = CInt(fclsMain.tblCampPPT(an).FalconX)
                PPTY = CInt(fclsMain.tblCampPPT(an).FalconY)
            Else
                PPTX = CInt(fclsMain.tblMissionPPT(an).FalconX)
                PPTY = CInt(fclsMain.tblMissionPPT(an).FalconY)
            End If

            If Not (PPTX = 0 And PPTY = 0) Then
                ppt_pos = ScalePointToMap(mtop, mleft, PPTY, PPTX, mZoom)
                'PLAN + SPAR RANGE

                If blnCampTE Then
                    rangeNM = fclsMain.tblCampPPT(an).FalconRNG
                Else
                    rangeNM = fclsMain.tblMissionPPT(an).FalconRNG
                End If

                'VALUE IN NM
                IPRng = CInt(rangeNM * mZoom)

                'PLAN COORDINATES
                ppt_start.X = ppt_pos.X - IPRng
                ppt_start.Y = ppt_pos.Y - IPRng


                g.DrawRectangle(Pens.Red, ppt_pos.X, ppt_pos.Y, 1, 1)
                g.DrawRectangle(Pens.Black, ppt_pos.X - 1, ppt_pos.Y - 1, 2, 2)
                ' The circle is centred on the PPT because its bounding box starts one radius up
                ' and left, with a width and height of twice the radius.
                g.DrawEllipse(Pens.Red, ppt_start.X, ppt_start.Y, IPRng * 2, IPRng * 2)

                'PLAN NUMMER
                Dim PptFontSize As Integer = 10
                Dim PptFont As Font = New Font("Arial", PptFontSize, FontStyle.Regular)
                Dim PptText As String
                Dim StrPositionAdjust As Integer

                If blnCampTE Then
                    If blnShowPPTnr Then
                        ' Because & binds more loosely than +, an + 56 is added first. Row 0
                        ' therefore reads "Code / 56".
                        PptText = fclsMain.tblCampPPT(an).Code & " / " & an + 56
                        ' Shifts the label left by about half its width at 10 px per character to
                        ' centre it. Example: a 7-character label gives CInt(35 − 8) = 27.
                        StrPositionAdjust = CInt((PptText.Length / 2) * PptFontSize - 8)
                    Else
                        PptText = fclsMain.tblCampPPT(an).Code
                        StrPositionAdjust = CInt((PptText.Length / 2) * PptFontSize)
                    End If
                Else
                    If blnShowPPTnr Then
                        PptText = fclsMain.tblMissionPPT(an).Code & " / " & an + 56
                        StrPositionAdjust = CInt((PptText.Length / 2) * PptFontSize - 8)
                    Else
                        PptText = fclsMain.tblMissionPPT(an).Code
                        StrPositionAdjust = CInt((PptText.Length / 2) * PptFontSize)
                    End If
                End If

                g.DrawString(PptText, PptFont, Brushes.Red, ppt_pos.X - StrPositionAdjust, ppt_pos.Y + 5)
                PptFont.Dispose()
            End If

            an = an + 1
        Loop

        ' In reference mode the path starts at the IP; otherwise it starts at the VRP. Both
        ' branches mark the target at (halfSize, halfSize), which is the picture's centre only
        ' when picSatView is square.
        If blnRef Then

            lblVRP.Text = ""

            ' Draw the Lines
            g.DrawLine(ppt_pen, ptInitMap.X, ptInitMap.Y, ptOA1Map.X, ptOA1Map.Y)
            g.DrawLine(ppt_pen, ptOA1Map.X, ptOA1Map.Y, ptOA2Map.X, ptOA2Map.Y)
            g.DrawLine(ppt_pen, ptOA2Map.X, ptOA2Map.Y, ptPUPMap.X, ptPUPMap.Y)
            g.DrawLine(ppt_pen, ptPUPMap.X, ptPUPMap.Y, gREFpntMAP.X, gREFpntMAP.Y)

            'Draw Points
            g.DrawRectangle(Pens.LightBlue, halfSize - 7, halfSize - 7, 14, 14)
            g.DrawRectangle(Pens.Red, halfSize - 9, halfSize - 9, 18, 18)
            g.DrawEllipse(Pens.DodgerBlue, ptInitMap.X - 10, ptInitMap.Y - 10, 20, 20)
            g.DrawEllipse(Pens.Magenta, ptPUPMap.X - 10, ptPUPMap.Y - 10, 20, 20)

            ' VRP Angles
            g.DrawPie(Pens.Lime, ptOA1Map.X - 22, ptOA1Map.Y - 38, 45, 45, 67, 45)
            g.DrawPie(Pens.Lime, ptOA2Map.X - 22, ptOA2Map.Y - 38, 45, 45, 67, 45)

        ElseIf Not blnRef Then

            ' Outside reference mode the VRP label is shown in the same colour as the VRP circle.
            lblVRP.Text = "VRP"
            lblVRP.ForeColor = Color.DodgerBlue

            g.DrawLine(ppt_pen, ptVRPMap.X, ptVRPMap.Y, ptOA1Map.X, ptOA1Map.Y)
            g.DrawLine(ppt_pen, ptOA1Map.X, ptOA1Map.Y, ptOA2Map.X, ptOA2Map.Y)
            g.DrawLine(ppt_pen, ptOA2Map.X, ptOA2Map.Y, ptPUPMap.X, ptPUPMap.Y)
            g.DrawLine(ppt_pen, ptPUPMap.X, ptPUPMap.Y, gREFpntMAP.X, gREFpntMAP.Y)

            'Draw Points
            g.DrawRectangle(Pens.LightBlue, halfSize - 7, halfSize - 7, 14, 14)
            g.DrawRectangle(Pens.Red, halfSize - 9, halfSize - 9, 18, 18)
            g.DrawEllipse(Pens.DodgerBlue, ptVRPMap.X - 10, ptVRPMap.Y - 10, 20, 20)
            g.DrawEllipse(Pens.Magenta, ptPUPMap.X - 10, ptPUPMap.Y - 10, 20, 20)

            ' VRP Angles
            g.DrawPie(Pens.Lime, ptOA1Map.X - 22, ptOA1Map.Y - 38, 45, 45, 67, 45)
            g.DrawPie(Pens.Lime, ptOA2Map.X - 22, ptOA2Map.Y - 38, 45, 45, 67, 45)

        End If

        ' The picture shown before is replaced and released; callers copy or dispose what Draw returns.
        Dim OldImage As Image = picSatView.Image
        picSatView.Image = f
        If OldImage IsNot Nothing Then OldImage.Dispose()

        ' The Graphics and pens are released, but f is not, because it is now displayed and
        ' returned.
        g.Dispose()
        p1.Dispose()
        p2.Dispose()
        p3.Dispose()
        ppt_pen.Dispose()


        Me.Cursor = Cursors.Arrow

        Return f

    End Function

    ''' <summary>
    ''' Converts map coordinates to pixels relative to the view's top-left corner, flipping north so
    ''' that pixel Y grows downward. Continuing the Draw example, X 110000, Y 290000 gives (280,
    ''' 280). A zero north or east returns (0,0), and callers treat that value as "no point".
    ''' </summary>
    Private Function ScalePointToMap(ByVal dblUpperL_N As Double, _
                                     ByVal dblUpperL_E As Double, _
                                     ByVal North As Double, _
                                     ByVal East As Double, _
                                     ByVal dblscalefactor As Double _
                                     ) As Point

        Dim Coord As New Point

        If North = 0 Or East = 0 Then
            Coord.X = 0
            Coord.Y = 0
            Return Coord
        End If


        Coord.Y = CInt((dblUpperL_N - North) * dblscalefactor)
        Coord.X = CInt((East - dblUpperL_E) * dblscalefactor)
        Return Coord

    End Function

    ''' <summary>
    ''' Each scroll step recalculates the zoom and redraws at once.
    ''' </summary>
    Private Sub trbZoom_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbZoom.Scroll
        ZoomLevel()
    End Sub

    ''' <summary>
    ''' Maps the trackbar value to intZoomFactor and a percentage label, then redraws. Example:
    ''' value 30 gives intFaktor 3, label " 70%" and intZoomFactor 150000. A 400-pixel view then has
    ''' mZoom ≈ 0.00267, showing three times the area.
    ''' </summary>
    Private Sub ZoomLevel()
        Dim intFaktor As Double
        Dim zoomF As Integer

        intFaktor = trbZoom.Value / 10
        ' Values below 10 are clamped to factor 1, so trackbar values 0 to 10 all give the closest
        ' zoom.
        If intFaktor < 1 Then intFaktor = 1
        zoomF = 100 - trbZoom.Value
        ' Leading spaces pad two-digit and one-digit percentages so the label text keeps the same
        ' width as "100%".
        If zoomF = 100 Then
            lblZoom.Text = zoomF & "%"
        ElseIf zoomF < 100 And zoomF > 9 Then
            lblZoom.Text = " " & zoomF & "%"
        Else
            lblZoom.Text = "  " & zoomF & "%"
        End If

        intZoomFactor = CInt(50000 * intFaktor)

        Call Draw(False)

    End Sub
End Class
