' Builds a zoomed crop of the map bitmap fclsMain.bitThrMap around the target, draws steerpoints,
' optional PPT circles and either the IP or the VRP point chain over it, and shows the result in
' picSatView. Draw reads shared state kept elsewhere in the class: decOrig_TGT, decOrig_IP, the
' T1/T2 coordinate arrays, OA1, OA2, Map, Apex, blnRef, blnProfile, blnCampTE and intZoomFactor.
' ZoomLevel turns the track bar position into intZoomFactor and then calls Draw, so the zoom must
' be set before Draw runs. Every map position goes through ScalePointToMap with the same origin
' and zoom, so overlays and the crop stay aligned.
Partial Public Class cntPopUp
    Inherits System.Windows.Forms.UserControl

    Structure FalconPoint
        Dim X As Single
        Dim Y As Single
        Dim Z As Single
    End Structure

    'Map Points

    Public Function Draw(ByRef Force As Boolean) As Bitmap

        ' Nothing can be drawn until the main form reports its data loaded; callers get Nothing
        ' and the picture is left unchanged.
        If fclsMain.blnLoaded = False Then Return Nothing

        ' A hidden profile panel skips the work unless the caller forces a render. Both early
        ' returns happen before the wait cursor is set.
        If pnlProfile.Visible = False And Force = False Then Return Nothing

        Cursor = Cursors.WaitCursor

        If blnRef = True Then
            lblWP.Text = "IP"
        Else
            lblWP.Text = "STPT"
        End If

        Dim pt As Point
        Dim ptOrig_IP As Point
        Dim ptOrig_TGT As Point

        Dim pt1_VIP As Point
        Dim pt1_VRP As Point
        Dim pt1_VIPPUP As Point

        Dim pt0_VIPPUP As Point

        Dim ptMap As Point 'rotados
        Dim ptApex As Point
        Dim ptOA1 As Point
        Dim ptOA2 As Point

        Dim intOrig_Img_px As Integer
        Dim X_loc As Single
        Dim Y_loc As Single
        Dim decZoomFactor As Single

        ' Half the picture width in pixels, later used as the picture centre by the VRP branch; a
        ' 400 px picture gives 200.
        intOrig_Img_px = picSatView.Width / 2 'El satview siempre es una foto cuadrada

        ' Pixels per foot of map. For example, 400 px and an intZoomFactor of 50000 give 0.008, so
        ' the half width of 200 px covers 25000 ft and X_loc = TGT.Y + 25000, Y_loc = TGT.X -
        ' 25000.
        decZoomFactor = picSatView.Width / intZoomFactor
        X_loc = decOrig_TGT.Y + intOrig_Img_px / decZoomFactor 'Y_loc
        Y_loc = decOrig_TGT.X - intOrig_Img_px / decZoomFactor 'X_loc

        'Assign X & Y to respective values
        ptOrig_TGT.X = decOrig_TGT.X
        ptOrig_TGT.Y = decOrig_TGT.Y

        ' Index 1 of each coordinate array goes into X and index 0 into Y. Every ScalePointToMap
        ' call passes the Y field before the X field, so the array order reaches it unchanged.
        ptOrig_IP.X = decOrig_IP.X
        ptOrig_IP.Y = decOrig_IP.Y

        ' blnProfile selects the T1 or T2 set of computed points, and blnRef selects the IP pair
        ' or the VRP pair within it.
        If blnProfile = True Then
            If blnRef = True Then
                pt1_VIP.X = dblT1_VIP(1)
                pt1_VIP.Y = dblT1_VIP(0)

                pt0_VIPPUP.X = dblT1_VIPPUP(1)
                pt0_VIPPUP.Y = dblT1_VIPPUP(0)
            Else
                pt1_VRP.X = dblT1_VRP(1)
                pt1_VRP.Y = dblT1_VRP(0)

                pt0_VIPPUP.X = dblT1_VRPPUP(1)
                pt0_VIPPUP.Y = dblT1_VRPPUP(0)
                OA1.X = OA1.X
                OA1.Y = OA1.Y
            End If
        Else
            If blnRef = True Then 'IP
                pt1_VIP.X = dblT2_VIP(1)
                pt1_VIP.Y = dblT2_VIP(0)

                pt0_VIPPUP.X = dblT2_VIPPUP(1)
                pt0_VIPPUP.Y = dblT2_VIPPUP(0)
            Else 'VRP
                pt1_VRP.X = dblT2_VRP(1)
                pt1_VRP.Y = dblT2_VRP(0)

                pt0_VIPPUP.X = dblT2_VRPPUP(1)
                pt0_VIPPUP.Y = dblT2_VRPPUP(0)
            End If
        End If

        If ptOrig_TGT.X <> 0 Then ptOrig_TGT = ScalePointToMap(X_loc, Y_loc, ptOrig_TGT.Y, ptOrig_TGT.X, decZoomFactor)
        ' pt1_VIPPUP is only projected when the IP has a nonzero X; otherwise it stays at 0,0 and
        ' the IP branch draws its first line from the corner.
        If ptOrig_IP.X <> 0 Then pt1_VIPPUP = ScalePointToMap(X_loc, Y_loc, ptOrig_IP.Y, ptOrig_IP.X, decZoomFactor)
        pt1_VIP = ScalePointToMap(X_loc, Y_loc, pt1_VIP.Y, pt1_VIP.X, decZoomFactor)
        pt1_VRP = ScalePointToMap(X_loc, Y_loc, pt1_VRP.Y, pt1_VRP.X, decZoomFactor)
        pt0_VIPPUP = ScalePointToMap(X_loc, Y_loc, pt0_VIPPUP.Y, pt0_VIPPUP.X, decZoomFactor)

        ptOA1 = ScalePointToMap(X_loc, Y_loc, OA1.Y, OA1.X, decZoomFactor)
        ptOA2 = ScalePointToMap(X_loc, Y_loc, OA2.Y, OA2.X, decZoomFactor)
        ptMap = ScalePointToMap(X_loc, Y_loc, Map.Y, Map.X, decZoomFactor)
        ptApex = ScalePointToMap(X_loc, Y_loc, Apex.Y, Apex.X, decZoomFactor)

        ' Converts the view origin from feet to source bitmap pixels. Rows count down from
        ' fclsMain.CampH, so a larger X_loc gives a smaller top; negative values clamp to 0.
        Dim intOrig_Img_Left As Integer = Y_loc / fclsMain.FeetPerPixel
        Dim intOrig_Img_Top As Integer = (fclsMain.CampH - X_loc) / fclsMain.FeetPerPixel
        If intOrig_Img_Left <= 0 Then intOrig_Img_Left = 0
        If intOrig_Img_Top <= 0 Then intOrig_Img_Top = 0

        ' Source pixels needed to fill the picture: with 400 px, zoom 0.008 and 100 ft per pixel
        ' this is 500, later stretched down to 400.
        Dim intImg_Width As Integer = picSatView.Width / decZoomFactor / fclsMain.FeetPerPixel
        Dim intImg_Height As Integer = picSatView.Height / decZoomFactor / fclsMain.FeetPerPixel

        ' The crop can never be larger than the source bitmap.
        If intImg_Width >= fclsMain.bitThrMap.Width Then intImg_Width = fclsMain.bitThrMap.Width
        If intImg_Height >= fclsMain.bitThrMap.Height Then intImg_Height = fclsMain.bitThrMap.Height

        ' Slides the crop back so its right and bottom edges stay inside the source, which
        ' Bitmap.Clone requires for the rectangle.
        If intOrig_Img_Left + intImg_Width >= fclsMain.bitThrMap.Width Then
            intOrig_Img_Left = fclsMain.bitThrMap.Width - intImg_Width
        End If
        If intOrig_Img_Top + intImg_Height >= fclsMain.bitThrMap.Height Then
            intOrig_Img_Top = fclsMain.bitThrMap.Height - intImg_Height
        End If

        Dim rectSelection As New Rectangle(intOrig_Img_Left, intOrig_Img_Top, intImg_Width, intImg_Height)

        Dim format As System.Drawing.Imaging.PixelFormat = fclsMain.bitThrMap.PixelFormat

        Dim cropImage As Bitmap = fclsMain.bitThrMap.Clone(rectSelection, format)

        'Change size from 400x400 to satview size
        Dim bitImage As New Bitmap(cropImage, picSatView.Width, picSatView.Height)
        ' The resized copy is a separate bitmap, so the crop can be released at once.
        cropImage.Dispose()
        ' The translation below is about zero when no clamping happened. If Y_loc was -10000 ft
        ' and Left was clamped to 0, overlays shift 10000 × 0.008 = 80 px left, so the target
        ' moves off centre just as the crop did.
        Dim g As Graphics = Graphics.FromImage(bitImage)
        ' Overlay drawing follows the crop when clamping or pullback moved it away from the target.
        g.TranslateTransform((Y_loc - intOrig_Img_Left * fclsMain.FeetPerPixel) * decZoomFactor, ((fclsMain.CampH - X_loc) - intOrig_Img_Top * fclsMain.FeetPerPixel) * decZoomFactor)

        Dim redPen As New Pen(Color.Red)
        Dim yellowPen As New Pen(Color.Yellow)
        Dim whitePen As New Pen(Color.White)
        redPen.DashStyle = Drawing2D.DashStyle.DashDot
        yellowPen.DashStyle = Drawing2D.DashStyle.DashDot
        whitePen.DashStyle = Drawing2D.DashStyle.Dot

        Dim dblDistIP2TGT As Integer = Distance(decOrig_IP.X, decOrig_IP.Y, decOrig_TGT.X, decOrig_TGT.Y) / C.NM_TO_FT

        Dim dblDistT1_VRP As Integer = Distance(decOrig_TGT.X, decOrig_TGT.Y, dblT1_VRP(0), dblT1_VRP(1)) / C.NM_TO_FT

        Dim x As Integer = 1

        Dim ptNow As Point

        Dim intWPX As Integer
        Dim intWPY As Integer

        Dim blnFoundPoint As Boolean = False
        Dim clrText As Color
        If fclsMain.chbWhiteMap.CheckState = CheckState.Checked Then
            clrText = Color.Black
        Else
            clrText = Color.White
        End If
        ' Text, waypoint and route lines use black on a white map and white otherwise.
        Dim GreyPen As New Pen(clrText, 1)
        Dim intWPMissionAction As Integer
        Dim intWPNextAction As Integer

        ' Walks steerpoint entries 1 to 23 and reads one entry ahead for the next action, so
        ' entries up to index 24 are read. The label shown is the index plus one.
        While x <> 24
            ' ptNow holds the previous projected point; on the first pass it is still 0,0.
            ptNow = pt
            Dim ptOldAction As Integer = intWPMissionAction 'Action from ptOld entry

            If blnCampTE = True Then
                intWPX = fclsMain.tblCampSTPT(x).FalconX
                intWPY = fclsMain.tblCampSTPT(x).FalconY
                intWPMissionAction = fclsMain.tblCampSTPT(x).Action
                intWPNextAction = fclsMain.tblCampSTPT(x + 1).Action
            Else
                intWPX = fclsMain.tblMissionSTPT(x).FalconX
                intWPY = fclsMain.tblMissionSTPT(x).FalconY
                intWPMissionAction = fclsMain.tblMissionSTPT(x).Action
                intWPNextAction = fclsMain.tblMissionSTPT(x + 1).Action
            End If

            ' An entry at 0,0 marks the end of the used steerpoints.
            If intWPX = 0 And intWPY = 0 Then Exit While

            pt = ScalePointToMap(X_loc, Y_loc, intWPY, intWPX, decZoomFactor)

            ' The first entry gets a double square. After it, the first entry whose following
            ' entry has action 14, 15, 17 or 18 gets a single square, and every other entry gets a
            ' circle.
            If x = 1 Then 'VRP or INITPT
                g.DrawRectangle(GreyPen, pt.X - 8, pt.Y - 8, 16, 16) 'Draw initialpoint
                g.DrawRectangle(Pens.Blue, pt.X - 10, pt.Y - 10, 20, 20) 'Draw initialpoint
            ElseIf blnFoundPoint = False Then
                Select Case intWPNextAction
                    Case 14, 15, 17, 18 'Mark next STPT
                        g.DrawRectangle(GreyPen, pt.X - 8, pt.Y - 8, 16, 16) 'Draw waypoint
                        blnFoundPoint = True
                    Case Else
                        g.DrawEllipse(GreyPen, pt.X - 8, pt.Y - 8, 16, 16) 'Draw waypoint
                End Select
            Else
                g.DrawEllipse(GreyPen, pt.X - 8, pt.Y - 8, 16, 16) 'Draw waypoint
            End If

            ' A new font is made each pass and released after its label is drawn.
            Dim drawFont As New Font(FontFamily.GenericSansSerif, 10, FontStyle.Regular)

            If fclsMain.chbWhiteMap.Checked = True Then
                ' Action 7 entries put their label below and to the left of the marker instead of
                ' to the lower right, so stacked entries of that kind do not overlap labels.
                If intWPMissionAction = 7 Then 'Draw the Delay WP ex 6A1
                    g.DrawString(x + 1, drawFont, Brushes.Black, pt.X - 10, pt.Y + 8)
                Else
                    g.DrawString(x + 1, drawFont, Brushes.Black, pt.X + 5, pt.Y + 5)
                End If
            Else
                If intWPMissionAction = 7 Then 'Draw the Delay WP ex 6A1
                    g.DrawString(x + 1, drawFont, Brushes.White, pt.X - 10, pt.Y + 8)
                Else
                    g.DrawString(x + 1, drawFont, Brushes.White, pt.X + 5, pt.Y + 5)
                End If
            End If

            drawFont.Dispose()

            ' No segment is drawn when the previous point has a zero X or Y, which covers the
            ' first pass.
            If ptNow.X <> 0 And ptNow.Y <> 0 Then
                ' Two consecutive action 7 entries are not joined by a line.
                If intWPMissionAction = 7 And ptOldAction = 7 Then
                Else
                    g.DrawLine(GreyPen, ptNow.X, ptNow.Y, pt.X, pt.Y) 'Draw a line from WP to previous WP
                End If
            End If

            x += 1
        End While

        'Display PPT
        If chbShowPPT.Checked = True Then

            Dim PPTX As Integer
            Dim PPTY As Integer

            x = 0
            ' Checks PPT entries 0 to 14 and skips any at 0,0.
            While x <> 15
                If blnCampTE = True Then
                    PPTX = fclsMain.tblCampPPT(x).FalconX
                    PPTY = fclsMain.tblCampPPT(x).FalconY
                Else
                    PPTX = fclsMain.tblMissionPPT(x).FalconX
                    PPTY = fclsMain.tblMissionPPT(x).FalconY
                End If
                If PPTX = 0 And PPTY = 0 Then
                Else
                    Dim ptPPT As Point

                    ptPPT = ScalePointToMap(X_loc, Y_loc, PPTY, PPTX, decZoomFactor)

                    Dim intRange As Integer
                    If blnCampTE = True Then
                        ' The range in feet times pixels per foot gives the circle radius: 6000 ft
                        ' at 0.008 gives 48 px and a 96 px circle around the centre.
                        intRange = fclsMain.tblCampPPT(x).FalconRNG * decZoomFactor
                    Else
                        intRange = fclsMain.tblMissionPPT(x).FalconRNG * decZoomFactor
                    End If

                    Dim ptPPTCircle As New Point
                    ptPPTCircle.X = ptPPT.X - intRange
                    ptPPTCircle.Y = ptPPT.Y - intRange

                    g.DrawRectangle(Pens.Red, ptPPT.X, ptPPT.Y, 1, 1)
                    g.DrawRectangle(Pens.Black, ptPPT.X - 1, ptPPT.Y - 1, 2, 2)
                    g.DrawEllipse(Pens.Red, ptPPTCircle.X, ptPPTCircle.Y, intRange * 2, intRange * 2)

                    Dim drawFont As New Font("Arial", 10, FontStyle.Regular)
                    Dim PPTstr As String
                    Dim PPTwith As Integer

                    If blnCampTE = True Then
                        If chbShowPPTNr.Checked = True Then
                            ' With numbers shown, the label adds index plus 56, so entry 0 reads
                            ' "Code / 56".
                            PPTstr = fclsMain.tblCampPPT(x).Code & " / " & x + 56
                            ' Offsets the label left by about five pixels per character to centre
                            ' it. For example, "SA6" gives 3 / 2 × 10 = 15 px; 8 px less is used
                            ' when the number is appended.
                            PPTwith = PPTstr.Length / 2 * 10 - 8
                        Else
                            PPTstr = fclsMain.tblCampPPT(x).Code
                            PPTwith = PPTstr.Length / 2 * 10
                        End If
                    Else
                        If chbShowPPTNr.Checked = True Then
                            PPTstr = fclsMain.tblMissionPPT(x).Code & " / " & x + 56
                            PPTwith = PPTstr.Length / 2 * 10 - 8
                        Else
                            PPTstr = fclsMain.tblMissionPPT(x).Code
                            PPTwith = PPTstr.Length / 2 * 10
                        End If
                    End If
                    g.DrawString(PPTstr, drawFont, Brushes.Red, ptPPT.X - PPTwith, ptPPT.Y + 5)
                    drawFont.Dispose()
                End If
                x += 1
            End While

        End If
        'END:  Display PPT

        If blnRef = True Then 'Draw IP
            ' IP chain: IP, pull-up point, OA1, Apex, Map, then VIP, with a triangle at OA1.
            lblVIP.Text = ""

            g.DrawLine(GreyPen, pt1_VIPPUP.X, pt1_VIPPUP.Y, pt0_VIPPUP.X, pt0_VIPPUP.Y)
            g.DrawLine(GreyPen, pt0_VIPPUP.X, pt0_VIPPUP.Y, ptOA1.X, ptOA1.Y)
            g.DrawLine(GreyPen, ptOA1.X, ptOA1.Y, ptApex.X, ptApex.Y)
            g.DrawLine(GreyPen, ptApex.X, ptApex.Y, ptMap.X, ptMap.Y)
            g.DrawLine(GreyPen, ptMap.X, ptMap.Y, pt1_VIP.X, pt1_VIP.Y)
            g.DrawRectangle(Pens.LightBlue, pt1_VIPPUP.X - 7, pt1_VIPPUP.Y - 7, 14, 14)
            g.DrawRectangle(Pens.Red, pt1_VIP.X - 8, pt1_VIP.Y - 8, 16, 16)  'Draw VIP 16x16
            g.DrawEllipse(GreyPen, pt1_VIP.X - 8, pt1_VIP.Y - 8, 16, 16)  'Draw VIP 16x16
            g.DrawEllipse(Pens.Magenta, pt0_VIPPUP.X - 10, pt0_VIPPUP.Y - 10, 20, 20) 'Draw Target
            Dim pts1() As Point = {New Point(ptOA1.X, ptOA1.Y - 10), New Point(ptOA1.X - 10, ptOA1.Y + 10), New Point(ptOA1.X + 10, ptOA1.Y + 10)}
            g.DrawPolygon(Pens.Lime, pts1)
            ' OA2 is optional. It is joined to the VIP and drawn as a 45 degree wedge from 67 to
            ' 112 degrees, which points downward from a centre about 15 px above the point.
            If chbOA2.CheckState = CheckState.Checked Then
                g.DrawLine(GreyPen, ptOA2.X, ptOA2.Y, pt1_VIP.X, pt1_VIP.Y)
                g.DrawPie(Pens.Lime, ptOA2.X - 22, ptOA2.Y - 38, 45, 45, 67, 45)
            End If
        ElseIf blnRef = False Then  'Draw VRP
            lblVIP.Text = "VRP"

            lblVIP.ForeColor = Color.DodgerBlue

            ' In the VRP chain the target sits at the picture centre. The route runs VRP, pull-up
            ' point, OA1, Apex, Map and back to that centre.
            g.DrawLine(GreyPen, ptMap.X, ptMap.Y, intOrig_Img_px, intOrig_Img_px)
            g.DrawLine(GreyPen, pt1_VRP.X, pt1_VRP.Y, pt0_VIPPUP.X, pt0_VIPPUP.Y)
            g.DrawLine(GreyPen, pt0_VIPPUP.X, pt0_VIPPUP.Y, ptOA1.X, ptOA1.Y)
            g.DrawLine(GreyPen, ptOA1.X, ptOA1.Y, ptApex.X, ptApex.Y)
            g.DrawLine(GreyPen, ptApex.X, ptApex.Y, ptMap.X, ptMap.Y)
            g.DrawRectangle(Pens.LightBlue, intOrig_Img_px - 7, intOrig_Img_px - 7, 14, 14) 'Draw VRP
            g.DrawRectangle(Pens.Red, intOrig_Img_px - 9, intOrig_Img_px - 9, 18, 18)
            g.DrawEllipse(Pens.DodgerBlue, pt1_VRP.X - 10, pt1_VRP.Y - 10, 20, 20)
            g.DrawEllipse(Pens.Magenta, pt0_VIPPUP.X - 10, pt0_VIPPUP.Y - 10, 20, 20) 'Draw Target

            ' The same downward wedge used for OA2 marks OA1 in this branch.
            g.DrawPie(Pens.Lime, ptOA1.X - 22, ptOA1.Y - 38, 45, 45, 67, 45)
            If chbOA2.CheckState = CheckState.Checked Then
                g.DrawLine(GreyPen, ptOA2.X, ptOA2.Y, intOrig_Img_px, intOrig_Img_px)
                g.DrawPie(Pens.Lime, ptOA2.X - 22, ptOA2.Y - 38, 45, 45, 67, 45)
            End If
        End If

        ' The returned bitmap is the one shown in picSatView; callers must not dispose it while it
        ' is displayed. The picture shown before is replaced and released.
        Dim OldImage As Image = picSatView.Image
        ' The new bitmap is assigned before the old one is disposed, so the picture box never
        ' holds a disposed image.
        picSatView.Image = bitImage
        If OldImage IsNot Nothing Then OldImage.Dispose()
        g.Dispose()
        redPen.Dispose()
        yellowPen.Dispose()
        whitePen.Dispose()
        GreyPen.Dispose()
        Cursor = Cursors.Arrow
        Return bitImage

    End Function
    ''' <summary>
    ''' Each scroll step recomputes the zoom and redraws.
    ''' </summary>
    Private Sub trbZoom_Scroll(sender As Object, e As EventArgs) Handles trbZoom.Scroll
        ZoomLevel()
    End Sub

    Public Sub ZoomLevel()
        ' A tenth of the track bar value, never below 1. For example, 35 gives 3.5, while 5 gives
        ' 0.5, which is raised to 1.
        Dim intZoom As Double = trbZoom.Value / 10
        If intZoom < 1 Then intZoom = 1
        Dim zoom As Integer

        ' The label shows 100 minus the value. It is padded with one space for two digits and two
        ' spaces for one digit, so 35 shows " 65%" and 0 shows "100%".
        zoom = 100 - trbZoom.Value
        If zoom = 100 Then
            lblZoom.Text = zoom & "%"
        ElseIf zoom < 100 And zoom > 9 Then
            lblZoom.Text = " " & zoom & "%"
        Else
            lblZoom.Text = "  " & zoom & "%"
        End If

        ' A value of 35 gives 50000 × 3.5 = 175000, which lowers Draw's pixels per foot and widens
        ' the area shown.
        Dim intNewZoom As Integer = 50000 * intZoom 'Zoom Out
        intZoomFactor = intNewZoom

        ' Without Force, Draw skips the redraw while the profile panel is hidden; the new zoom
        ' still applies on the next render.
        Draw(False)
        ' Draw leaves the previous picture bitmap to the collector; forcing a
        ' collection reclaims it after each zoom step.
        GC.Collect()
    End Sub

End Class
