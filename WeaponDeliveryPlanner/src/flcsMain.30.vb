Imports System.IO.FileMode
Imports System.IO.FileAccess
Imports System.Math
Imports System.Collections.BitArray
Imports BMSUtils
Imports SOLDERADial
Imports System.Drawing.Drawing2D

Imports System.Drawing.Graphics
Imports System.Windows.Forms

Imports System.Exception
Imports System.Convert
Imports WeaponDeliveryPlanner.VB6
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileSystem

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region " --------  FUNCTIONS  -------- "

#Region " --------  FORM HANDLES  -------- "


    Private Sub chbElm1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbElm1.Click, chbElm2.Click, _
        chbElm3.Click, chbElm4.Click, chbElm5.Click
        ' One handler serves all five package boxes. Any toggle redraws the map.
        Draw(True)
    End Sub

#End Region

#Region " --------  HELPER -------- "
    Private Sub SetNavOffsets()
        Dim OA1_1Ref As Double 'REF TO MEASUREMENTS CIRCLED ON PAD UPL OA1_1
        Dim OA1_1Rng As Double
        Dim OA1_1Stpt As Integer
        Dim OA1_2Stpt As Integer
        Dim OA1_2Ref As Double
        Dim OA1_2Rng As Double
        Dim OA2_1Ref As Double 'REF TO MEASUREMENTS CIRCLED ON PAD UPL OA2_1
        Dim OA2_1Rng As Double
        Dim OA2_1Stpt As Integer
        Dim OA2_2Ref As Double
        Dim OA2_2Rng As Double
        Dim OA2_2Stpt As Integer
        Dim VIPRef As Double
        Dim VIPRng As Double
        Dim VIPSTPT As Integer
        Dim PUPRef As Double
        Dim PUPRng As Double
        Dim PUPSTPT As Integer
        Dim VRPRef As Double
        Dim VRPRng As Double
        Dim VRPSTPT As Integer
        Dim VRPPUPRef As Double
        Dim VRPPUPRng As Double
        Dim VRPPUPSTPT As Integer

        VIPSTPT = CampNavOffsets.VIP.Stpt
        ' Bearings are multiplied by DTR before use, while ranges are rounded to whole numbers by
        ' CInt in the calls below.
        VIPRef = CampNavOffsets.VIP.Bearing * DTR
        VIPRng = CampNavOffsets.VIP.Range

        PUPSTPT = CampNavOffsets.VIPPUP.Stpt
        PUPRef = CampNavOffsets.VIPPUP.Bearing * DTR
        PUPRng = CampNavOffsets.VIPPUP.Range

        VRPSTPT = CampNavOffsets.VRP.Stpt
        VRPRef = CampNavOffsets.VRP.Bearing * DTR
        VRPRng = CampNavOffsets.VRP.Range

        VRPPUPSTPT = CampNavOffsets.VRPPUP.Stpt
        VRPPUPRef = CampNavOffsets.VRPPUP.Bearing * DTR
        VRPPUPRng = CampNavOffsets.VRPPUP.Range

        OA1_1Stpt = CampNavOffsets.OA1_1.Stpt
        OA1_1Ref = CampNavOffsets.OA1_1.Bearing * DTR
        OA1_1Rng = CampNavOffsets.OA1_1.Range
        OA2_1Stpt = CampNavOffsets.OA2_1.Stpt
        OA2_1Ref = CampNavOffsets.OA2_1.Bearing * DTR
        OA2_1Rng = CampNavOffsets.OA2_1.Range
        OA1_2Stpt = CampNavOffsets.OA1_2.Stpt
        OA1_2Ref = CampNavOffsets.OA1_2.Bearing * DTR
        OA1_2Rng = CampNavOffsets.OA1_2.Range
        OA2_2Stpt = CampNavOffsets.OA2_2.Stpt
        OA2_2Ref = CampNavOffsets.OA2_2.Bearing * DTR
        OA2_2Rng = CampNavOffsets.OA2_2.Range

        ' Only Modesel 1 and 2 move any point. Other values leave all points as they were. Mode 1
        ' never writes pntVRP and mode 2 never writes pntVIP.
        If CampNavOffsets.Modesel = 1 Then
            'CHECK VIP DIRECTLY TO PUP SPOT
            If VIPSTPT <= 0 Then
                ' Stpt is 1-based and is clamped to table indices 0..24. For example, 0 or -3
                ' gives 0, 7 gives 6, and 30 gives 24.
                NavOffsetStpt = 0
            ElseIf VIPSTPT < 25 Then
                NavOffsetStpt = VIPSTPT - 1
            Else
                NavOffsetStpt = 24
            End If

            ' X receives the NewPos_N result and Y the NewPos_E result. VIP, PUP, OA1 and OA2 are
            ' all offset from the one steerpoint chosen above, not from each offset's own Stpt.
            pntVIP.X = CSng(cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, VIPRef, CInt(VIPRng)))
            pntVIP.Y = CSng(cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, VIPRef, CInt(VIPRng)))

            pntPUP.X = CSng(cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, PUPRef, CInt(PUPRng)))
            pntPUP.Y = CSng(cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, PUPRef, CInt(PUPRng)))

            pntOA1.X = CSng(cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, OA1_1Ref, CInt(OA1_1Rng)))
            pntOA1.Y = CSng(cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, OA1_1Ref, CInt(OA1_1Rng)))
            pntOA2.X = CSng(cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, OA2_1Ref, CInt(OA2_1Rng)))
            pntOA2.Y = CSng(cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, OA2_1Ref, CInt(OA2_1Rng)))
        ElseIf CampNavOffsets.Modesel = 2 Then
            'CHECK VRP DIRECTLY TO PUP SPOT
            If VRPSTPT <= 0 Then
                NavOffsetStpt = 0
            ElseIf VRPSTPT < 25 Then
                NavOffsetStpt = VRPSTPT - 1
            Else
                NavOffsetStpt = 24
            End If

            pntVRP.X = CSng(cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, VRPRef, CInt(VRPRng)))
            pntVRP.Y = CSng(cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, VRPRef, CInt(VRPRng)))

            pntPUP.X = CSng(cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, VRPPUPRef, CInt(VRPPUPRng)))
            pntPUP.Y = CSng(cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, VRPPUPRef, CInt(VRPPUPRng)))

            pntOA1.X = CSng(cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, OA1_2Ref, CInt(OA1_2Rng)))
            pntOA1.Y = CSng(cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, OA1_2Ref, CInt(OA1_2Rng)))
            pntOA2.X = CSng(cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, OA2_2Ref, CInt(OA2_2Rng)))
            pntOA2.Y = CSng(cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconX, tblCampSTPT(NavOffsetStpt).FalconY, OA2_2Ref, CInt(OA2_2Rng)))


        End If

    End Sub

    Public Sub CallsignHalfPoints()
        Dim Stpt0 As PointF
        Dim Stpt1 As PointF
        Dim HalfPt As PointF
        Dim loopvariable, FlightMax As Integer
        ' The last steerpoint has no following leg, so it is not updated. With fewer than two
        ' entries, the loop does not run.
        FlightMax = tblCampSTPT.Count - 2
        For loopvariable = 0 To FlightMax
            Stpt0.X = tblCampSTPT(loopvariable).FalconX
            Stpt0.Y = tblCampSTPT(loopvariable).FalconY
            Stpt1.X = tblCampSTPT(loopvariable + 1).FalconX
            Stpt1.Y = tblCampSTPT(loopvariable + 1).FalconY

            HalfPt = P.HalfWay(Stpt0, Stpt1)


            ' Each leg's midpoint, track in degrees and distance are stored on the leg's starting
            ' steerpoint.
            tblCampSTPT(loopvariable).HalfWayX = CDec(HalfPt.X)
            tblCampSTPT(loopvariable).HalfWayY = CDec(HalfPt.Y)
            tblCampSTPT(loopvariable).Track = CDec(P.RTD * Convert.ToSingle(P.Track(Stpt0, Stpt1)))
            tblCampSTPT(loopvariable).Distance = P.Distance(Stpt0, Stpt1)

        Next loopvariable
    End Sub

    Public Sub MissionHalfPoints()
        Dim Stpt0 As PointF
        Dim Stpt1 As PointF
        Dim HalfPt As PointF
        Dim loopvariable, FlightMax As Integer
        FlightMax = tblMissionSTPT.Count - 2
        For loopvariable = 0 To FlightMax
            Stpt0.X = tblMissionSTPT(loopvariable).FalconX
            Stpt0.Y = tblMissionSTPT(loopvariable).FalconY
            Stpt1.X = tblMissionSTPT(loopvariable + 1).FalconX
            Stpt1.Y = tblMissionSTPT(loopvariable + 1).FalconY

            ' A leg is skipped when its start has X = 0, which treats that steerpoint as unset.
            ' Its stored values stay as they were.
            If Stpt0.X = 0 Then Continue For

            HalfPt = HalfWay(Stpt0, Stpt1)

            tblMissionSTPT(loopvariable).HalfWayX = CDec(HalfPt.X)
            tblMissionSTPT(loopvariable).HalfWayY = CDec(HalfPt.Y)
            tblMissionSTPT(loopvariable).Track = Track(Stpt0, Stpt1)
            tblMissionSTPT(loopvariable).Distance = Distance(Stpt0, Stpt1)

        Next loopvariable
    End Sub

    Private Function ScalePointToMap(ByVal dblUpperL_N As Double, _
        ByVal dblUpperL_E As Double, _
        ByVal North As Double, _
        ByVal East As Double, _
        ByVal dblscalefactor As Double) As Point
        Dim pntScaledPoint As New Point
        ' A zero North or East is treated as unset and maps to (0, 0). Otherwise Y grows as North
        ' falls below the upper-left corner. For example, corner N 1000, North 900 and scale 0.5
        ' give Y 50.
        If North = 0 Or East = 0 Then
            pntScaledPoint.X = CInt(0)
            pntScaledPoint.Y = CInt(0)
            Return pntScaledPoint
        Else
            pntScaledPoint.Y = CInt((dblUpperL_N - North) * dblscalefactor)
            pntScaledPoint.X = CInt((East - dblUpperL_E) * dblscalefactor)
            Return pntScaledPoint
        End If
    End Function

    Public Function IsEven(Number As Double) As Boolean
        'PRPS TO CHECK UPPER LEFT CORNER OF MAP TO SEE IF ITS EVEN NR
        'ONLY EVEN NRS CAN BE DIVIDED BY 2
        If Number Mod 2 = 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    Public Sub SetPosLabels()
        'CALLED FROM MiliDial MouseMove

        lblZoom.Text = CStr(MapZoom)
        lblOrig.Text = "X: " & CStr(MapPoint.X) & " Y: " & CStr(MapPoint.Y)
        lblMouse.Text = "X: " & CStr(MousePos.X) & " Y: " & CStr(MousePos.Y)

        Dim ZoomFactor As Double
        'CALCULATION AFTER VB6 LOGIC

        ZoomFactor = cntMap.ZoomFactor
        'TO COMPENSATE FOR IMAGE SCALING IN MAP.VB
        'TO POINT IN MAP AT CURSOR POSITION
        Dim PointX As Integer = CInt(MousePos.X / ZoomFactor)
        Dim PointY As Integer = CInt(MousePos.Y / ZoomFactor)

        Dim MapScaleX As Integer
        Dim MapSizeX, MapSizeY As Integer
        Dim MapScale As Double

        'Image.Width changes according to .DTC and MapZoom
        'SO PPT DOES NOT STAY CONSISTENT 
        'But TheaterSize is always the same regardless of .DTC
        If Not IsNothing(cntMap.Image) Then
            MapScaleX = cntMap.Image.Width
        Else
            MapScaleX = 2048
        End If
        'FIRST PASS THIS TIME AROUND WE WONT HAVE CampaignTable(0) SO WE PADDED IT IN A CONDITION
        If Not IsNothing(CampaignTable(0)) Then
            If CampaignTable(0).TheaterSizeX < 1024 Then
                'WE PREMISE THAT SMALLTHR = 1024 IN THE FUTURE
                'ACTUALLY FORCED TO SMALLTHR MAP
                If blnLargeThr Then
                    MapSizeX = 2048
                Else
                    MapSizeX = 1024
                End If
            Else
                MapSizeX = CampaignTable(0).TheaterSizeX
            End If
        Else
            'WE PREMISE THAT SMALLTHR = 1024 IN THE FUTURE
            If blnLargeThr Then
                MapSizeX = 2048
            Else
                MapSizeX = 1024
            End If
        End If
        'THIS IS THE RATIO INSIDE OUR MAP THAT REPRESENTS 1024 from original
        MapSizeX = Math.Max(MapSizeX, 1024)
        MapSizeY = MapSizeX
        'SO WE CAN STAY CONSISTENT NO MATTER WHICH
        'MAPSCALE IS 1 !!!!
        MapScale = MapScaleX / MapSizeX

        'GET POINTER POSITION ON THE MILDIAL SQUARE
        'AND THEN CONVERT IT TO MAP PIXEL POSITION
        'TO GET CURENT CUR COORDINATES PER MOUSE MOVE
        Dim curPosX As Integer = CInt((MapPoint.X + PointX) / MapScale)
        Dim curPosY As Integer = CInt((MapPoint.Y + PointY) / MapScale)
        CurPos.X = curPosX
        ' Screen Y grows downward and map Y grows upward, so Y is flipped against the map size.
        ' For example, MapSizeY 1024 and curPosY 100 give 924.
        CurPos.Y = MapSizeY - curPosY

        lblPos.Text = "X: " & CStr(CInt(CurPos.X)) & " Y: " & CStr(CInt(CurPos.Y))

        'GET KM AND FEET FOR INFLUENCE STUFF
        'CENTER OF GRID IS CENTER OF INFLUENCE SPHERE
        CurFeet.Y = CurPos.X * KM_TO_FT
        CurFeet.X = CurPos.Y * KM_TO_FT
        lblFeet.Text = "X: " & CStr(CurFeet.Y) & " Y: " & CStr(CurFeet.X)

        'CALL FUNCTIONS TO CONVERT FEET TO TO LAT LON
        Dim Coordinate As New clsCoordinates
        Dim PointCoordinates As String
        Dim North, East As String
        PointCoordinates = Coordinate.FeetToCoords(CStr(CurFeet.X), CStr(CurFeet.Y))
        North = Coordinate.GetNorthDeg(PointCoordinates)
        East = Coordinate.GetEastDeg(PointCoordinates)
        lblCoordinates.Text = "N " & North & " - " & "E " & East

        ' MouseContact runs only after CurPos and CurFeet hold the new cursor position.
        MouseContact()
    End Sub

    Public Function CheckLastPPT()
        Dim intLoop As Integer = 0

        If cntDTC.blnCamp_TE Then
            ' This returns the first of indices 0..13 whose Code is "0" or empty, or 14 when all
            ' are filled. blnCamp_TE picks the campaign or the mission table.
            Do Until intLoop = 14
                If tblCampPPT(intLoop).Code = "0" Or tblCampPPT(intLoop).Code = "" Then

                    Return intLoop
                Else
                    intLoop = intLoop + 1
                End If
            Loop
            Return intLoop
        Else
            Do Until intLoop = 14
                If tblMissionPPT(intLoop).Code = "0" Or tblMissionPPT(intLoop).Code = "" Then
                    Return intLoop
                Else
                    intLoop = intLoop + 1
                End If
            Loop
            Return intLoop
        End If

    End Function
    Public Function FltplanCenter() As PointF
        'LOOK AT ALL STPTS TO GET
        'TOP/BOTTOM/LEFT/RIGHT SO WE KNOW EACH EXTREME
        'CAN DEAL WITH MAX 2 layers of wayline
        'TO RULE OUT THE SIZE OF THE STPT SYMBOL ITSELF
        Dim Top As Single
        Dim Bottom As Single
        Dim Right As Single
        Dim Left As Single
        Dim lpCount As Integer
        Dim Center As PointF 'RETURNS THE CENTER OF TOTAL FLTPLAN

        'TOP HAS HI NORTHERN UTM
        Top = CSng(tblCampSTPT(0).FalconY)
        'BOTTOM HAS LO NORTHERN UTM
        Bottom = CSng(tblCampSTPT(0).FalconY)
        'RIGHT HAS HI EASTERN UTM
        Right = CSng(tblCampSTPT(0).FalconX)
        'LEFT HAS LO EASTERN UTM
        Left = CSng(tblCampSTPT(0).FalconX)

        ' Index 0 seeds all four extremes even when it is zero. Zero coordinates at 1..24 are
        ' skipped as unset. The table needs at least 25 entries.
        For lpCount = 1 To 24 'NO 25 cos nr 25 is POI per default and can therefore be ignored
            If tblCampSTPT(lpCount).FalconY <> 0 Then
                If tblCampSTPT(lpCount).FalconY > Top Then Top = CSng(tblCampSTPT(lpCount).FalconY)
                If tblCampSTPT(lpCount).FalconY < Bottom Then Bottom = CSng(tblCampSTPT(lpCount).FalconY)
            End If
            If tblCampSTPT(lpCount).FalconX <> 0 Then
                If tblCampSTPT(lpCount).FalconX > Right Then Right = CSng(tblCampSTPT(lpCount).FalconX)
                If tblCampSTPT(lpCount).FalconX < Left Then Left = CSng(tblCampSTPT(lpCount).FalconX)
            End If
        Next

        'CENTER BETWEEN TOP AND BOTTOM IS THEN THE BOTTOM + TOP / 2
        Dim MiddleY As Single
        Dim MiddleX As Single

        ' For example, Top 500 and Bottom 100 give MiddleY 300.
        MiddleY = Bottom + (Top - Bottom) / 2
        MiddleX = Left + (Right - Left) / 2

        Center.X = MiddleX
        Center.Y = MiddleY

        Return Center

    End Function
    Public Function FindFlightPoints(ByVal Flight As Integer, ByVal NW_SE As Boolean) As Point
        Dim NewPoint As Single
        ' The lowest values start at 1024, so grid values above 1024 never lower them. With no
        ' waypoints, NW is (2048, GameWorldH) and SE is (0, GameWorldH - 2048).
        Dim LowestX As Single = 1024
        Dim HighestX As Single
        Dim LowestY As Single = 1024
        Dim HighestY As Single
        Dim pntHighWayNW As New Point 'NORTHWEST
        Dim pntLowWaySE As New Point  'SOUTHEAST
        Dim loopvariable As Integer
        With FlightTable(Flight)
            'NETO THE LINE IS FOUND LOWEST X HIGEST X
            'LOWEST Y HIGEST Y

            'LOOP WAYPOINTS TO FIND HIGHER Y THAN PTY ONE AT A TIME
            For loopvariable = 0 To ((.numWaypoints - 1)) Step 1
                NewPoint = CSng(.waypoints(loopvariable).GridY)
                If HighestY < NewPoint Then
                    HighestY = CSng(.waypoints(loopvariable).GridY)
                End If
            Next loopvariable
            'TO GET COORDINATES OF WESTERN MOST WAY IN FLIGHTPLAN
            For loopvariable = 0 To ((.numWaypoints - 1)) Step 1
                NewPoint = CSng(.waypoints(loopvariable).GridX)
                If LowestX > NewPoint Then
                    LowestX = CSng(.waypoints(loopvariable).GridX)
                End If
            Next loopvariable


            'CONVERT TO FALSE SCALEFACTOR
            HighestY = CSng(HighestY * 2)
            LowestX = CSng(LowestX * 2)

            pntHighWayNW.X = CInt(LowestX)
            pntHighWayNW.Y = CInt(GameWorldH - HighestY)

            For loopvariable = 0 To ((.numWaypoints - 1)) Step 1
                NewPoint = CSng(.waypoints(loopvariable).GridY)
                If LowestY > NewPoint Then
                    LowestY = CSng(.waypoints(loopvariable).GridY)
                End If
            Next loopvariable

            'TO GET COORDINATES OF EASTERN MOST WAY IN FLIGHTPLAN
            For loopvariable = 0 To ((.numWaypoints - 1)) Step 1
                NewPoint = CSng(.waypoints(loopvariable).GridX)
                If HighestX < NewPoint Then
                    HighestX = CSng(.waypoints(loopvariable).GridX)
                End If
            Next loopvariable

            'CONVERT TO FALSE SCALEFACTOR
            LowestY = CSng(LowestY * 2)
            HighestX = CSng(HighestX * 2)
            pntLowWaySE.X = CInt(HighestX)
            pntLowWaySE.Y = CInt(GameWorldH - LowestY)

            If NW_SE Then
                Return pntHighWayNW
            Else
                Return pntLowWaySE
            End If
        End With
    End Function
    Private Sub grpMap_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpMap.MouseHover
        lsbSelect.Visible = False
        lsbTanker.Visible = False
    End Sub

    Public Sub MeasurePoints(ByVal MouseX As Integer, ByVal MouseY As Integer)
        Dim North As String, East As String
        Dim PointCoordinates As String
        Dim bearing As Integer
        Dim track As Decimal
        Dim DTC As clsLoadDTC

        ' Clicks run in a cycle of three. The first sets point 1, the second sets point 2 and
        ' measures, and the third hides everything and returns without starting a new point.
        If blnPoint1 And blnPoint2 Then
            blnPoint1 = False
            blnPoint2 = False
            lblPoint1.Visible = False
            lblPoint2.Visible = False
            lblCoords1.Visible = False
            lblCoords2.Visible = False
            lblTrackDist.Visible = False
            Return
        End If

        Dim Coordinate As New clsCoordinates
        'WE USE THE SAME DISPLAYED POINT AS IN MOUSE MOVE
        'SO WE HAVE CURFEET ALREADY SET
        PointCoordinates = Coordinate.FeetToCoords(CStr(CurFeet.X), CStr(CurFeet.Y))
        North = Coordinate.GetNorthDeg(PointCoordinates)
        East = Coordinate.GetEastDeg(PointCoordinates)

        If Not blnPoint1 Then
            blnPoint1 = True
            lblPoint1.Location = New Point(MouseX - 10, MouseY - 3)
            lblPoint1.BackColor = Color.Transparent
            lblPoint1.Visible = True
            Point1.X = CurFeet.X
            Point1.Y = CurFeet.Y
            lblCoords1.Text = "N " & North & " - " & "E " & East
            lblCoords1.Location = New Point(MouseX - 70, MouseY - 14)
            lblCoords1.Visible = True
        Else
            If Not blnPoint2 Then
                blnPoint2 = True
                lblPoint2.Location = New Point(MouseX - 10, MouseY - 3)
                lblPoint2.Visible = True
                Point2.X = CurFeet.X
                Point2.Y = CurFeet.Y
                lblCoords2.Text = "N " & North & " - " & "E " & East
                lblCoords2.Location = New Point(MouseX - 70, MouseY - 14)
                lblCoords2.Visible = True
                lblPoint2.BringToFront()
                lblCoords2.BringToFront()
            End If


            ' MEASURE
            If blnPoint1 And blnPoint2 Then
                ' Point X holds the north-derived value. The label of the more southern point
                ' moves down 25 px so the two coordinate labels do not overlap.
                If Point1.X > Point2.X Then
                    lblCoords2.Location = New Point(lblCoords2.Location.X, lblCoords2.Location.Y + 25)
                Else
                    lblCoords1.Location = New Point(lblCoords1.Location.X, lblCoords1.Location.Y + 25)
                End If


                DTC = New clsLoadDTC
                ' Track is rounded to whole degrees. Distance in feet is divided by NM_TO_FT and
                ' rounded to one decimal.
                bearing = CInt(Math.Round(Convert.ToSingle(P.Track(Point1, Point2)) * P.RTD, 0))
                track = P.Distance(Point1, Point2)

                track = CDec(Math.Round(Convert.ToSingle(track) / P.NM_TO_FT, 1))
                lblTrackDist.Text = "Trk: " & CStr(bearing) & vbCrLf & "Dst: " & CStr(track)
                lblTrackDist.Visible = True

            End If
        End If

    End Sub

    Private Sub Recon()
        'RESULTS IN SELECTED RECON
        'SAM UNITS SHOW SELF AND ACTIVE STATUS
        'NOW BLANKET CALL SAM RADAR ALIVE IF ANY OF OUR SAM SURVEYED
        If (chbSA2.CheckState = CheckState.Checked) _
        Or (chbSA3.CheckState = CheckState.Checked) _
        Or (chbSA4.CheckState = CheckState.Checked) _
        Or (chbSA4.CheckState = CheckState.Checked) _
        Or (chbSA5.CheckState = CheckState.Checked) _
        Or (chbSA6.CheckState = CheckState.Checked) _
        Or (chbSA8.CheckState = CheckState.Checked) _
        Or (chbSA13.CheckState = CheckState.Checked) _
        Or (chbSA15.CheckState = CheckState.Checked) _
        Or (chbSA17.CheckState = CheckState.Checked) _
        Or (chb2S6.CheckState = CheckState.Checked) _
        Or (chbSkyGuard.CheckState = CheckState.Checked) _
        Or (chbNike.CheckState = CheckState.Checked) _
        Or (chbHawk.CheckState = CheckState.Checked) Then
            ' blnRecon is set when any listed SAM box is checked.
            blnRecon = True
        Else
            blnRecon = False
        End If

    End Sub
    ''' <summary>
    ''' Roster is a 32-bit mask read through a BitArray, where bit 0 is the lowest bit. Each vehicle
    ''' slot owns two bits: slot n uses bits 2n and 2n+1. For example, Roster = 6 (binary 110) marks
    ''' slot 0 alive through bit 1 and slot 1 alive through bit 2. The function returns True on the
    ''' first matching slot with either bit set. VEHICLES_PER_UNIT must stay at 16 or below, or the
    ''' bit index passes 31.
    ''' </summary>
    Private Function SamRadarAlive(ByVal Roster As Integer, ByVal CT As Integer) As Boolean
        ' This stays True only if a loop runs zero times. Every other path sets or returns the
        ' result.
        Dim rtn As Boolean = True
        Dim Vehicle_Nr As Integer
        Dim Unit_Nr As Integer
        Dim UName As String
        Dim VehNamePos As Integer
        Dim VehicleName As String
        Dim RosterArray() As Integer = New Integer() {Roster}
        Dim Roster_Avail As BitArray = New BitArray(RosterArray)
        Dim UnitType As Integer
        Dim Vehloop As Integer

        'Get Vehicle directly via 1st array element of UnitClass
        'Then Get list of Vehicles on it
        'Get Name of it & Get Vehicle Position in Objects Classes

        Unit_Nr = CInt(GetUnitNr(CT))
        UName = FixName(UnitDataEntries(Unit_Nr).Name)
        'Complete Fix For if 1st slot = RadarVehicle when UnitClass 0 (Hawk) = "SA-8/11"
        VehNamePos = UnitDataEntries(Unit_Nr).VehicleType(0)
        Vehicle_Nr = classTableEntries(VehNamePos).dataType
        VehicleName = FixName(VehicleDataEntries(Vehicle_Nr).Name)

        ' classInfo_(3) = 1 takes the vehicle branch, which matches on vehicle names. Any other
        ' value is matched on the unit name instead. A unit name other than HQ, Tank or SP Guns
        ' gives False.
        UnitType = classTableEntries(CT).vuClassData.classInfo_(3)


        If UnitType = 1 Then
            'THIS IS A VEHICLE SO WE GO BY CLASS FROM PREDEFINED LIST
            If VehicleName = "SA-11" Or VehicleName = "SA-17" Then
                ' IF SA11 WE HAVE A RADAR ON SLOT 0 AND/OR SLOT 1 
                For Vehloop = 0 To VEHICLES_PER_UNIT - 1
                    VehNamePos = UnitDataEntries(Unit_Nr).VehicleType(Vehloop)
                    Vehicle_Nr = classTableEntries(VehNamePos).dataType
                    VehicleName = FixName(VehicleDataEntries(Vehicle_Nr).Name)

                    If VehicleName = "SA-11" Or VehicleName = "SA-17" Then
                        'WE ONLY TEST AMONG SLOT 0 AND 1 FOR RADAR STATUS
                        If Roster_Avail(Vehloop * 2) Or Roster_Avail(Vehloop * 2 + 1) Then
                            Return True
                        Else
                            rtn = False
                        End If
                    Else
                        rtn = False
                    End If
                Next Vehloop
            Else
                'WE GOT A HAWK THAT ONLY HAS ONE VEHICLE SLOT
                'AND THERE WE CAN TEST ON RADARVEHICLE
                rtn = Roster_Avail(UnitDataEntries(Unit_Nr).RadarVehicle * 2)

            End If

        Else
            'UNITTYPE = 0 MEANS THAT WE ARE DEALING WITH ANY OF
            ' HQ/SP GUNS OR TANK IF WE GOT A SINGLE RADAR THEN RETURN TRUE
            If UName = "HQ" Then
                'SA-8/13/15 ON HQ SO WE TEST THEM THREE
                For Vehloop = 0 To VEHICLES_PER_UNIT - 1
                    VehNamePos = UnitDataEntries(Unit_Nr).VehicleType(Vehloop)
                    Vehicle_Nr = classTableEntries(VehNamePos).dataType
                    VehicleName = FixName(VehicleDataEntries(Vehicle_Nr).Name)
                    If VehicleName = "SA-8" Or VehicleName = "SA-13" Or VehicleName = "SA-15" Then
                        If Roster_Avail(Vehloop * 2) Or Roster_Avail(Vehloop * 2 + 1) Then
                            Return True
                        Else
                            rtn = False
                        End If

                    Else
                        rtn = False
                    End If
                Next Vehloop
            ElseIf UName = "Tank" Then
                'SA-13 AND 2S6 ON TANK SO WE TEST THEM
                For Vehloop = 0 To VEHICLES_PER_UNIT - 1
                    VehNamePos = UnitDataEntries(Unit_Nr).VehicleType(Vehloop)
                    Vehicle_Nr = classTableEntries(VehNamePos).dataType
                    VehicleName = FixName(VehicleDataEntries(Vehicle_Nr).Name)
                    If VehicleName = "SA-13" Then
                        If Roster_Avail(Vehloop * 2) Or Roster_Avail(Vehloop * 2 + 1) Then
                            Return True
                        Else
                            rtn = False
                        End If
                    Else
                        rtn = False
                    End If
                    If VehicleName = "2S6" Then
                        If Roster_Avail(Vehloop * 2) Or Roster_Avail(Vehloop * 2 + 1) Then
                            Return True
                        Else
                            rtn = False
                        End If
                    Else
                        rtn = False
                    End If
                Next Vehloop
            ElseIf UName = "SP Guns" Then
                For Vehloop = 0 To VEHICLES_PER_UNIT - 1
                    VehNamePos = UnitDataEntries(Unit_Nr).VehicleType(Vehloop)
                    Vehicle_Nr = classTableEntries(VehNamePos).dataType
                    VehicleName = FixName(VehicleDataEntries(Vehicle_Nr).Name)
                    If VehicleName = "SA-13" Then
                        If Roster_Avail(Vehloop * 2) Or Roster_Avail(Vehloop * 2 + 1) Then
                            Return True
                        Else
                            rtn = False
                        End If
                    Else
                        rtn = False
                    End If
                Next Vehloop
            Else
                rtn = False
            End If

        End If
        Return rtn
    End Function

#End Region

#End Region


End Class
