Imports System.Drawing
Imports System.Math
Imports System.Drawing.Bitmap
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Drawing.Image
Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region "Draw Tanker Tracks"
    Private Function DrawMapTankerTracks(ByVal Map As Bitmap) As Bitmap
        Dim FalconColor As Color
        Dim FalconBrush As SolidBrush
        Dim TrackColor As Color
        Dim TrackBrush As SolidBrush
        Dim DTCpen As Pen
        Dim arrTrackPoints() As Point
        Dim intFalcon1X, intFalcon2X, intFalcon3X, intFalcon4X As Integer
        Dim intFalcon1Y, intFalcon2Y, intFalcon3Y, intFalcon4Y As Integer
        Dim FalconTimeFontBold As Font
        Dim FalconTimeFont As Font
        Dim intTempTime1 As Integer
        Dim intTempTime2 As Integer

        Dim FillAlpha As Integer = trbFill.Value
        FalconColor = DarkGreen
        TrackColor = FromArgb(FillAlpha, 0, 100, 0)
        If chbWhiteMap.Checked = True Then
            FalconColor = Blue
            TrackColor = FromArgb(FillAlpha, 0, 0, 255)
        Else
            FalconColor = DarkGreen
            TrackColor = FromArgb(FillAlpha, 0, 100, 0)
        End If
        TrackBrush = New SolidBrush(FalconColor)
        FalconBrush = New SolidBrush(TrackColor)
        DTCpen = New Pen(FalconColor, 2)
        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FontSize = 28
                DTCpen.Width = 6
            Else
                If MapZoom < 3 Then
                    FontSize = 24
                    DTCpen.Width = 3
                Else
                    FontSize = 20
                    DTCpen.Width = 2
                End If
            End If
        Else
            If MapZoom < 2 Then
                FontSize = 14
                DTCpen.Width = 3
            Else
                If MapZoom < 3 Then
                    FontSize = 12
                    DTCpen.Width = 2
                Else
                    FontSize = 10
                    DTCpen.Width = 1
                End If
            End If
        End If
        DTCpen.DashStyle = DashStyle.DashDot
        FalconTimeFont = New Font(FF, FontSize, FontStyle.Regular)
        FalconTimeFontBold = New Font(FF, FontSize, FontStyle.Bold)
        Dim g As Graphics = Graphics.FromImage(Map)
        If FlightNR = 0 Then DisposeDrawingObjects(g, TrackBrush, FalconBrush, DTCpen, FalconTimeFont, FalconTimeFontBold)
        If FlightNR = 0 Then Return Map
        Try
            intTempTime1 = FlightTable(SelFlightNr).waypoints(0).Depart
            intTempTime2 = FlightTable(SelFlightNr).waypoints(SelFlightArrStpt).Arrive
        Catch ex As Exception
            Debug.WriteLine("Draw ---> TankerTracks")
        End Try
        ' Draw the falcon track coordinates - DO NOT EDIT THIS SECTION
        For intFalconCount As Integer = 0 To TankerNR - 1
            If tblTankerTrack(intFalconCount).OnStation = False Then Continue For

            intFalcon1X = tblTankerTrack(intFalconCount).FalconX_1 / FeetPerPixel
            intFalcon1Y = (CampH - tblTankerTrack(intFalconCount).FalconY_1) / FeetPerPixel
            intFalcon2X = tblTankerTrack(intFalconCount).FalconX_2 / FeetPerPixel
            intFalcon2Y = (CampH - tblTankerTrack(intFalconCount).FalconY_2) / FeetPerPixel
            intFalcon3X = tblTankerTrack(intFalconCount).FalconX_3 / FeetPerPixel
            intFalcon3Y = (CampH - tblTankerTrack(intFalconCount).FalconY_3) / FeetPerPixel
            intFalcon4X = tblTankerTrack(intFalconCount).FalconX_4 / FeetPerPixel
            intFalcon4Y = (CampH - tblTankerTrack(intFalconCount).FalconY_4) / FeetPerPixel

            arrTrackPoints = New Point(3) {New Point(intFalcon1X, intFalcon1Y), _
                                           New Point(intFalcon2X, intFalcon2Y), _
                                           New Point(intFalcon3X, intFalcon3Y), _
                                           New Point(intFalcon4X, intFalcon4Y)}
            If blnMapBuilding = False Then
                g.FillPolygon(FalconBrush, arrTrackPoints)
                g.DrawPolygon(DTCpen, arrTrackPoints)
            End If

            Dim TrackIntX As Integer = tblTankerTrack(intFalconCount).CenterX / FeetPerPixel
            Dim TrackIntY As Integer = (CampH - tblTankerTrack(intFalconCount).CenterY) / FeetPerPixel
            Dim FalconTime1 As String = L.GetTime(tblTankerTrack(intFalconCount).Time1)

            FalconTime1 = Mid(FalconTime1, 1, FalconTime1.Length - 3)
            Dim FalconTime2 As String = L.GetTime(tblTankerTrack(intFalconCount).Time2)

            FalconTime2 = Mid(FalconTime2, 1, FalconTime2.Length - 3)

            Dim myLetter As Integer
            Dim FalconText As String = tblTankerTrack(intFalconCount).Tcn
            FalconText = Mid(FalconText, 1, FalconText.Length - 1)
            If IsNumeric(FalconText) Then
                myLetter = FalconText
            Else
                myLetter = 29
            End If
            If myLetter >= 64 Then
                myLetter = myLetter - 63
            Else
                myLetter = myLetter + 63
            End If
            FalconText = myLetter & "Y"

            FalconText = tblTankerTrack(intFalconCount).Name & "/" & FalconText
            FalconText = FalconText & vbNewLine & FalconTime1 & " - " & FalconTime2

            g.DrawString(FalconText, FalconTimeFont, TrackBrush, TrackIntX - 10, TrackIntY - 10)
        Next
        DisposeDrawingObjects(g, TrackBrush, FalconBrush, DTCpen, FalconTimeFont, FalconTimeFontBold)
        Return Map
    End Function
#End Region
#Region "Draw JSTAR Tracks"
    Private Function DrawMapJstarTracks(ByVal Map As Bitmap) As Bitmap
        Dim CampaignColor As Color
        Dim StationBrush As SolidBrush
        Dim TrackColor As Color
        Dim TrackBrush As SolidBrush
        Dim CampaignPen As Pen
        Dim tmpPoint As Point
        Dim LineWidth As Single
        Dim CircleRectangle As Rectangle
        Dim TrackInt_X, TrackInt_Y As Integer

        Dim FillAlpha As Integer = trbFill.Value / 2
        CampaignColor = Magenta
        TrackColor = FromArgb(FillAlpha, 255, 0, 255)
        StationBrush = New SolidBrush(CampaignColor)
        TrackBrush = New SolidBrush(TrackColor)
        CampaignPen = New Pen(CampaignColor, 2)
        Dim g As Graphics = Graphics.FromImage(Map)

        For i As Integer = 0 To tblJSTARTrack.Length - 1
            If tblJSTARTrack(i).OnStation Then
                TrackInt_Y = Convert.ToInt32(tblJSTARTrack(i).CenterY)
                TrackInt_X = Convert.ToInt32(tblJSTARTrack(i).CenterX)
                If TrackInt_X = 0 And TrackInt_Y = 0 Then Continue For
                TrackInt_X = (TrackInt_X / FeetPerPixel)
                TrackInt_Y = (CampH - TrackInt_Y) / FeetPerPixel
                g.DrawRectangle(Pens.Black, TrackInt_X - 2, TrackInt_Y - 2, 2, 2)
                g.FillRectangle(StationBrush, TrackInt_X - 1, TrackInt_Y - 1, 1, 1)
                If chbJstars.Checked Then
                    LineWidth = MaxJstarRange * P.NM_TO_FT / FeetPerPixel
                    tmpPoint.X = TrackInt_X - LineWidth
                    tmpPoint.Y = TrackInt_Y - LineWidth
                    CircleRectangle = New Rectangle(tmpPoint.X, tmpPoint.Y, LineWidth * 2, LineWidth * 2)
                    g.FillEllipse(TrackBrush, CircleRectangle)
                    g.DrawEllipse(CampaignPen, CircleRectangle)
                End If
            End If
        Next
        DisposeDrawingObjects(g, StationBrush, TrackBrush, CampaignPen)
        Return Map
    End Function
#End Region
#Region "Draw Mapruler"
    Private Sub DrawRuler()
        If blnLoaded = False Then Exit Sub
        If blnTheaters = False Then Exit Sub
        If strSelectionFlag <> "MAP" Then Exit Sub

        Cursor = Cursors.WaitCursor
        Dim c As New clsCoordinates()

        Dim FalconColor As Color
        Dim FalconPen As Pen
        Dim FalconBrush As SolidBrush

        Dim FriendlyColor As Color
        Dim FriendlyBrush As SolidBrush

        Dim NeutralColor As Color
        Dim NeutralPen As Pen
        Dim NeutralBrush As SolidBrush

        Dim HostileColor As Color
        Dim HostilePen As Pen
        Dim HostileBrush As SolidBrush

        Dim SensorColor As Color
        Dim SensorPen As Pen
        Dim SensorBrush As SolidBrush

        Dim GroundAttackColor As Color
        Dim GroundAttackPen As Pen
        Dim GroundAttackBrush As SolidBrush

        Dim AirAttackColor As Color
        Dim AirAttackBrush As SolidBrush

        Dim AirDefenseColor As Color
        Dim AirDefensePen As Pen
        Dim AirDefenseBrush As SolidBrush

        Dim OwnSideColor As Color
        Dim OwnSidePen As Pen
        Dim OwnSideBrush As SolidBrush

        Dim ThreadColor As Color
        Dim ThreadPen As Pen
        Dim ThreadBrush As SolidBrush

        Dim DTCcolor As Color
        Dim DTCpen As Pen
        Dim DTCbrush As SolidBrush

        Dim OtherColor As Color
        Dim OtherPen As Pen
        Dim OtherBrush As SolidBrush

        Dim IntrestColor As Color
        Dim IntrestPen As Pen

        Dim UnknownColor As Color
        Dim UnknownPen As Pen
        Dim UnknownBrush As SolidBrush

        Dim JstarColor As Color
        Dim JstarPen As Pen
        Dim JstarBrush As SolidBrush

        Dim GridColor As Color
        Dim GridPen1 As Pen
        Dim GridPen2 As Pen
        Dim GridPen3 As Pen

        Dim TargetColor As Color
        Dim TargetBrush As SolidBrush
        Dim TargetPen As Pen

        Dim rulerBitmap As Bitmap

        Dim FalconFontSize As Integer = 10
        Dim FalconFont As Font
        Dim FalconFontBold As Font
        Dim ScaleFont As Font
        ' Define the PIXEL dimensions we want our graphics window to be
        picMapH = bitRuler.Height
        picMapW = bitRuler.Width

        ' Calculate Feet per pixel - FOR THE PICTURE FILE, NOT THE PICTURE OBJECT
        If CampH = Nothing Then
            FeetPerPixel = 3358699.5 / picMapH
        Else
            FeetPerPixel = CampH / picMapH
        End If
        Dim g As Graphics

        rulerBitmap = New Bitmap(bitRuler, picMapW, picMapH)
        g = Graphics.FromImage(rulerBitmap)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        ' Set colors - DO NOT EDIT THIS SECTION
        OwnSideColor = FromArgb(77, 54, 126)
        FriendlyColor = Lime
        IntrestColor = Lime
        UnknownColor = Lime


        HostileColor = Magenta
        ThreadColor = Red
        DTCcolor = Magenta
        FalconColor = LightGreen
        GroundAttackColor = Green
        AirDefenseColor = Blue
        AirAttackColor = White
        SensorColor = White
        TargetColor = LightBlue
        JstarColor = Magenta
        If blnVersion Then
            OtherColor = Yellow
        Else
            OtherColor = Red
        End If


        If chbWhiteMap.Checked = True Then
            FriendlyColor = Lime
            UnknownColor = Blue
            AirAttackColor = Gray
            SensorColor = LightGray
            TargetColor = LightBlue
            NeutralColor = Blue
            GridColor = Gray
        Else
            FriendlyColor = LightYellow
            UnknownColor = Blue
            AirAttackColor = White
            SensorColor = LightGray
            TargetColor = Black
            NeutralColor = DarkGreen
            GridColor = Black
        End If
        OwnSideBrush = New SolidBrush(OwnSideColor)
        FriendlyBrush = New SolidBrush(FriendlyColor)
        UnknownBrush = New SolidBrush(UnknownColor)
        AirAttackBrush = New SolidBrush(AirAttackColor)
        SensorBrush = New SolidBrush(AirAttackColor)
        ThreadBrush = New SolidBrush(ThreadColor)
        DTCbrush = New SolidBrush(DTCcolor)
        FalconBrush = New SolidBrush(FalconColor)
        GroundAttackBrush = New SolidBrush(GroundAttackColor)
        AirDefenseBrush = New SolidBrush(AirDefenseColor)
        HostileBrush = New SolidBrush(HostileColor)
        TargetBrush = New SolidBrush(TargetColor)
        OtherBrush = New SolidBrush(OtherColor)
        NeutralBrush = New SolidBrush(NeutralColor)
        JstarBrush = New SolidBrush(JstarColor)

        ' Create Pens
        HostilePen = New Pen(HostileColor, 2)
        ThreadPen = New Pen(ThreadColor, 2)
        DTCpen = New Pen(DTCcolor, 2)
        FalconPen = New Pen(FalconColor, 2)
        GroundAttackPen = New Pen(GroundAttackColor, 2)
        AirDefensePen = New Pen(AirDefenseColor, 2)
        SensorPen = New Pen(SensorColor, 2)
        OtherPen = New Pen(OtherColor, 2)
        NeutralPen = New Pen(NeutralColor, 2)
        JstarPen = New Pen(JstarColor, 2)
        GridPen3 = New Pen(GridColor, 1)

        lblColorThread.BackColor = OtherColor
        lblColorDtc.BackColor = ThreadColor
        lblColorNoRad.BackColor = GroundAttackColor
        lblColorOwnSide.BackColor = AirDefenseColor
        lblColorJstar.BackColor = JstarColor

        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FalconFontSize = 14
                HostilePen.Width = 3
                ThreadPen.Width = 3
                SensorPen.Width = 3
                OtherPen.Width = 3
                NeutralPen.Width = 3
                DTCpen.Width = 3
                FalconPen.Width = 3
                GroundAttackPen.Width = 3
                AirDefensePen.Width = 3
            Else
                If MapZoom < 3 Then
                    FalconFontSize = 12
                    HostilePen.Width = 2
                    ThreadPen.Width = 2
                    SensorPen.Width = 2
                    OtherPen.Width = 2
                    NeutralPen.Width = 2
                    DTCpen.Width = 2
                    FalconPen.Width = 2
                    GroundAttackPen.Width = 2
                    AirDefensePen.Width = 2
                Else
                    FalconFontSize = 10
                    HostilePen.Width = 1
                    ThreadPen.Width = 1
                    SensorPen.Width = 1
                    OtherPen.Width = 1
                    NeutralPen.Width = 1
                    DTCpen.Width = 1
                    FalconPen.Width = 1
                    GroundAttackPen.Width = 1
                    AirDefensePen.Width = 1
                End If
            End If
        Else
            If MapZoom < 2 Then
                FalconFontSize = 14
                HostilePen.Width = 3
                ThreadPen.Width = 3
                SensorPen.Width = 3
                OtherPen.Width = 3
                NeutralPen.Width = 3
                DTCpen.Width = 3
                FalconPen.Width = 3
                GroundAttackPen.Width = 3
                AirDefensePen.Width = 3
            Else
                If MapZoom < 3 Then
                    FalconFontSize = 12
                    HostilePen.Width = 2
                    ThreadPen.Width = 2
                    SensorPen.Width = 2
                    OtherPen.Width = 2
                    NeutralPen.Width = 2
                    DTCpen.Width = 2
                    FalconPen.Width = 2
                    GroundAttackPen.Width = 2
                    AirDefensePen.Width = 2
                Else
                    FalconFontSize = 10
                    HostilePen.Width = 1
                    ThreadPen.Width = 1
                    SensorPen.Width = 1
                    OtherPen.Width = 1
                    NeutralPen.Width = 1
                    DTCpen.Width = 1
                    FalconPen.Width = 1
                    GroundAttackPen.Width = 1
                    AirDefensePen.Width = 1
                End If
            End If
        End If
        OwnSidePen = New Pen(OwnSideColor, 1)
        TargetPen = New Pen(OwnSideColor, 1)
        GridPen1 = New Pen(FriendlyColor, 1)
        GridPen2 = New Pen(SensorColor, 1)
        IntrestPen = New Pen(TargetColor, 2)
        UnknownPen = New Pen(TargetColor, 1)
        GridPen2.DashStyle = DashStyle.Dash
        UnknownPen.DashStyle = DashStyle.Dash
        UnknownPen.DashCap = DashCap.Triangle

        NeutralPen.DashStyle = DashStyle.DashDot

        FalconFont = New Font(FF, FalconFontSize, FontStyle.Regular)
        FalconFontBold = New Font(FF, FalconFontSize, FontStyle.Bold)
        ScaleFont = New Font(FF, 8, FontStyle.Regular)

        If MapZoom < 1 Then MapZoom = 1
        cntMap.Image = rulerBitmap
        cntMap.ZoomFactor = MapZoom
        cntMap.Origin = MapPoint

        DisposeDrawingObjects(g, OwnSideBrush, FriendlyBrush, UnknownBrush, AirAttackBrush, SensorBrush, ThreadBrush, DTCbrush, _
                              FalconBrush, GroundAttackBrush, AirDefenseBrush, HostileBrush, TargetBrush, OtherBrush, NeutralBrush, JstarBrush, _
                              HostilePen, ThreadPen, DTCpen, FalconPen, GroundAttackPen, AirDefensePen, SensorPen, OtherPen, NeutralPen, _
                              JstarPen, GridPen3, OwnSidePen, TargetPen, GridPen1, GridPen2, IntrestPen, UnknownPen, _
                              FalconFont, FalconFontBold, ScaleFont)
        rulerBitmap.Dispose()
        GC.Collect()
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Draw TCN Coverage Circle"
    Private Sub DrawSelTcn()
        If blnMapBuilding = True Then Exit Sub
        Dim TcnPoint As Point
        Dim TcnRect As Rectangle
        Dim tmpTcnBitmap As Bitmap
        Dim TcnClone As Bitmap
        Dim TcnBitmap As Bitmap
        Dim TcnGraphic As Graphics
        Dim TcnPixelFormat As System.Drawing.Imaging.PixelFormat
        Dim PatternColor As Color
        Dim LineColor As Color
        Dim AreaColor As Color
        Dim AreaAlpha As Integer
        Dim TcnKoord_X As Integer
        Dim TcnKoord_Y As Integer
        Dim TcnCoverageFill_RANGE As Double
        Dim AreaBrush As SolidBrush
        Dim CirclePen As Pen
        Dim CircleRectangle As Rectangle
        Dim pixCircleDiameter_Y As Integer

        AreaAlpha = trbFill.Value
        AreaColor = FromArgb(AreaAlpha, 0, 0, 255)
        LineColor = FromArgb(77, 54, 126)
        PatternColor = Black
        AreaBrush = New SolidBrush(AreaColor)
        CirclePen = New Pen(LineColor, 1)
        ' Load Bitmap for Drawing
        tmpTcnBitmap = CType(cntMap.Image, Bitmap)
        ' Create rectangle to copy
        TcnRect = New Rectangle(0, 0, tmpTcnBitmap.Width - 0, tmpTcnBitmap.Height - 0)
        ' Clone rectangle from tmpTcnBitmap
        TcnPixelFormat = System.Drawing.Imaging.PixelFormat.Format32bppRgb
        TcnClone = tmpTcnBitmap.Clone(TcnRect, TcnPixelFormat)
        ' Create bitmap to draw on
        TcnBitmap = New Bitmap(TcnClone, tmpTcnBitmap.Width, tmpTcnBitmap.Height)
        TcnGraphic = Graphics.FromImage(TcnBitmap)
        If (tblNavaids(TcnMouseCont).TcnGridX <> 0) And (tblNavaids(TcnMouseCont).TcnGridY <> 0) Then
            ' Draw navaid at X,Y
            TcnKoord_X = tblNavaids(TcnMouseCont).TcnGridX * P.KM_TO_FT
            TcnKoord_Y = tblNavaids(TcnMouseCont).TcnGridY * P.KM_TO_FT
            TcnCoverageFill_RANGE = tblNavaids(TcnMouseCont).TcnRange * P.NM_TO_FT
            TcnKoord_X = TcnKoord_X / FeetPerPixel
            TcnKoord_Y = (CampH - TcnKoord_Y) / FeetPerPixel
            pixCircleDiameter_Y = TcnCoverageFill_RANGE / FeetPerPixel
            TcnPoint.X = TcnKoord_X - pixCircleDiameter_Y
            TcnPoint.Y = TcnKoord_Y - pixCircleDiameter_Y
            CircleRectangle = New Rectangle(TcnPoint.X, TcnPoint.Y, pixCircleDiameter_Y * 2, pixCircleDiameter_Y * 2)
            TcnGraphic.FillEllipse(AreaBrush, CircleRectangle)
            TcnGraphic.Dispose()
            ZoomLimit = cntMap.Width / TcnBitmap.Width
            If MapZoom < 1 Then MapZoom = 1
            cntMap.Image = TcnBitmap
            cntMap.ZoomFactor = MapZoom
            cntMap.Origin = MapPoint
            tmpTcnBitmap.Dispose()
            TcnBitmap.Dispose()
        Else
            TcnGraphic.Dispose()
            TcnBitmap.Dispose()
        End If
        DisposeDrawingObjects(TcnClone, AreaBrush, CirclePen)
    End Sub
#End Region

#Region "Start Up Options"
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
        Call Recon()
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
#End Region

#Region "Mapbuilding Selection"
    Private Sub MapBuildingSelection()
        If blnMapBuilding Then
            btnMapBuilding.Text = "  Switch to  Map Building"
            btnSavePng.Visible = False
            blnMapBuilding = False
            chbGrid.CheckState = CheckState.Unchecked
            chbGrid.Visible = False
            chbFineGrid.Visible = False
            chbNumbers.Visible = False
            chbPreventEnlarge.Checked = False
            chbPreventEnlarge.Visible = False
        Else
            btnMapBuilding.Text = "  Switch to  Normal Mode"
            btnSavePng.Visible = True
            blnMapBuilding = True
            chbGrid.Visible = True
            chbFineGrid.Visible = True
            chbNumbers.Visible = True
            chbPreventEnlarge.Checked = True
            chbPreventEnlarge.Visible = True
        End If

        MapPoint = cntMap.Origin
        Draw(False)
    End Sub
#End Region

#Region "Grid Selection"
    Private Sub GridSelection()
        If chbGrid.CheckState = CheckState.Checked Then
            blnGrid = True
        Else
            blnGrid = False
        End If

        MapPoint = cntMap.Origin
        Draw(False)
    End Sub
#End Region

#Region "Airport Selection"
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
        Refresh()
        MapPoint = cntMap.Origin
        Draw(False)
    End Sub
#End Region

#Region "Airport Name-ICAO-IATA Code Selection"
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
        If blnApt = True Then
            MapPoint = cntMap.Origin
            Draw(False)
        End If
    End Sub
#End Region

#Region "STPT Selection"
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
        Draw(False)
    End Sub

    Private Sub showSTPTnr()
        If chbSTPT_Nr.CheckState = CheckState.Checked Then
            blnSTPTnr = True
        Else
            blnSTPTnr = False
        End If
        If blnSTPT = True Then
            MapPoint = cntMap.Origin
            Draw(False)
        End If
    End Sub

    Private Sub ShowTrkDist()
        If chbTrkDist.CheckState = CheckState.Checked Then
            blnTrkDist = True
        Else
            blnTrkDist = False
        End If

        MapPoint = cntMap.Origin
        Draw(False)
    End Sub
#End Region

#Region "PPT Selection"
    Private Sub PPTSelection()
        If chbPPT.CheckState = CheckState.Checked Then
            blnPPT = True
            chbPPT_Nr.Visible = True
        Else
            blnPPT = False
            chbPPT_Nr.Visible = False
        End If

        MapPoint = cntMap.Origin
        Draw(False)
    End Sub

    Private Sub ShowPPTnr()
        If chbPPT_Nr.CheckState = CheckState.Checked Then
            blnPPTnr = True
        Else
            blnPPTnr = False
        End If
        If blnPPT = True Then
            MapPoint = cntMap.Origin
            Draw(False)
        End If
    End Sub
#End Region

#Region "STPT-PPT Line SELECTION"
    Private Sub LineSelection()

        MapPoint = cntMap.Origin
        Draw(False)
    End Sub
#End Region

#Region "TANKER SELECTION"
    Private Sub TankerSelection()

        MapPoint = cntMap.Origin
        Draw(False)
    End Sub
#End Region

#Region "Coordinates"

    Private Sub Measure()

        If btnMeasure.Text = "Measure" Then
            btnMeasure.Text = "Normal"
            blnMeasure = True
        Else
            btnMeasure.Text = "Measure"
            blnMeasure = False
            lblPoint1.Visible = False
            lblPoint2.Visible = False
            lblCoords1.Visible = False
            lblCoords2.Visible = False
            lblTrackDist.Visible = False
            blnPoint1 = False
            blnPoint2 = False
        End If
    End Sub
#End Region

End Class
