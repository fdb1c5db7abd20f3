' Turns steerpoint, flight and unit data into map positions, measurements and status flags for the
' main form. SetNavOffsets projects the VIP/VRP, pop-up and offset-aimpoint markers from one
' anchor steerpoint by bearing and range. CallsignHalfPoints and MissionHalfPoints store a
' midpoint, track and distance for each leg. SetPosLabels maps the mouse pixel to theater units,
' feet, coordinates, elevation and variation, and stores the feet position in CurFeet;
' MeasurePoints later reads CurFeet, so it uses the position from the most recent SetPosLabels
' call. The remaining helpers compute flight-plan bounds, the recon flag and whether a SAM unit's
' radar still has an operating vehicle.
#Region " Imports Statements "

Imports System
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows
Imports System.Collections
Imports System.Environment

#End Region

#Region " fclsMain "

Partial Public Class fclsMain
   Inherits System.Windows.Forms.Form


#Region " Methods "

   ''' <summary>
   ''' Both modes project from a single anchor steerpoint in tblCampSTPT. pntPUP, pntOA1 and pntOA2
   ''' are shared by the VIP and VRP modes, so whichever mode ran last sets them. pntVIP is written
   ''' only in mode 1 and pntVRP only in mode 2, so the other one keeps its earlier value.
   ''' </summary>
   Private Sub SetNavOffsets()

      ' Inside this block every dotted member refers to CampNavOffsets, so .VIP.Stpt and
      ' CampNavOffsets.VIP.Stpt read the same field.
      With CampNavOffsets

         Dim VIP As Integer
         Dim VRP As Integer
         Dim dblVIPBearing As Double
         Dim dblVIPRange As Double
         Dim dblVIPPUPBearing As Double
         Dim dblVIPPUPRange As Double
         Dim dblVRPBearing As Double
         Dim dblVRPRange As Double
         Dim dblVRPPUPBearing As Double
         Dim dblVRPPUPRange As Double
         Dim dblOA1_1Bearing As Double
         Dim dblOA1_1Range As Double
         Dim dblOA2_1Bearing As Double
         Dim dblOA2_1Range As Double
         Dim dblOA1_2Bearing As Double
         Dim dblOA1_2Range As Double
         Dim dblOA2_2Bearing As Double
         Dim dblOA2_2Range As Double

         VIP = CampNavOffsets.VIP.Stpt
         ' Every bearing is multiplied by P.DTR before it goes to NewPos_N/NewPos_E. Ranges are
         ' kept as Double here and go through CInt only at the call, so a fractional range is
         ' rounded to the nearest integer, with .5 going to the even value.
         dblVIPBearing = .VIP.Bearing * P.DTR
         dblVIPRange = .VIP.Range
         dblVIPPUPBearing = .VIPPUP.Bearing * P.DTR
         dblVIPPUPRange = .VIPPUP.Range
         VRP = CampNavOffsets.VRP.Stpt
         dblVRPBearing = .VRP.Bearing * P.DTR
         dblVRPRange = .VRP.Range
         dblVRPPUPBearing = .VRPPUP.Bearing * P.DTR
         dblVRPPUPRange = .VRPPUP.Range

         dblOA1_1Bearing = .OA1_1.Bearing * P.DTR
         dblOA1_1Range = .OA1_1.Range
         dblOA2_1Bearing = .OA2_1.Bearing * P.DTR
         dblOA2_1Range = .OA2_1.Range
         dblOA1_2Bearing = .OA1_2.Bearing * P.DTR
         dblOA1_2Range = .OA1_2.Range
         dblOA2_2Bearing = .OA2_2.Bearing * P.DTR
         dblOA2_2Range = .OA2_2.Range

         ' Modesel 1 anchors on the VIP steerpoint and uses the OA*_1 offsets. Modesel 2 anchors
         ' on the VRP steerpoint and uses the OA*_2 offsets. Any other value leaves all the points
         ' unchanged.
         If .Modesel = 1 Then

            ' VIP ------------------------------------------------------------------------

            If VIP <= 0 Then
               ' The steerpoint number is 1-based and is clamped to table index 0..24. VIP 0 or
               ' negative gives index 0, VIP 5 gives index 4, and VIP 30 gives index 24.
               NavOffsetStpt = 0
            ElseIf VIP < 25 Then
               NavOffsetStpt = VIP - 1
            Else
               NavOffsetStpt = 24
            End If

            ' The Y coordinate comes from the north result and the X coordinate from the east
            ' result. Both take the anchor's FalconY first, then FalconX, then the bearing and the
            ' rounded range.
            pntVIP.Y = cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconY, _
                          tblCampSTPT(NavOffsetStpt).FalconX, _
                          dblVIPBearing, _
                          CInt(dblVIPRange))
            pntVIP.X = cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconY, _
                          tblCampSTPT(NavOffsetStpt).FalconX, _
                          dblVIPBearing, _
                          CInt(dblVIPRange))

            ' The pop-up point is projected from the same anchor as the VIP, using its own bearing
            ' and range, not from the VIP point.
            pntPUP.Y = cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconY, _
                          tblCampSTPT(NavOffsetStpt).FalconX, _
                          dblVIPPUPBearing, _
                          CInt(dblVIPPUPRange))
            pntPUP.X = cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconY, _
                          tblCampSTPT(NavOffsetStpt).FalconX, _
                          dblVIPPUPBearing, _
                          CInt(dblVIPPUPRange))

            ' OA ------------------------------------------------------------------------

            pntOA1.Y = cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconY, _
                           tblCampSTPT(NavOffsetStpt).FalconX, _
                           dblOA1_1Bearing, _
                           CInt(dblOA1_1Range))
            pntOA1.X = cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconY, _
                           tblCampSTPT(NavOffsetStpt).FalconX, _
                           dblOA1_1Bearing, _
                           CInt(dblOA1_1Range))

            pntOA2.Y = cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconY, _
                           tblCampSTPT(NavOffsetStpt).FalconX, _
                           dblOA2_1Bearing, _
                           CInt(dblOA2_1Range))
            pntOA2.X = cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconY, _
                           tblCampSTPT(NavOffsetStpt).FalconX, _
                           dblOA2_1Bearing, _
                           CInt(dblOA2_1Range))

         ' In VRP mode the anchor steerpoint is clamped the same way as in VIP mode, for example
         ' VRP 12 gives index 11.
         ElseIf .Modesel = 2 Then

            ' VRP ------------------------------------------------------------------------

            If VRP <= 0 Then
               NavOffsetStpt = 0
            ElseIf VRP < 25 Then
               NavOffsetStpt = VRP - 1
            Else
               NavOffsetStpt = 24
            End If

            pntVRP.Y = cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconY, _
                          tblCampSTPT(NavOffsetStpt).FalconX, _
                          dblVRPBearing, _
                          CInt(dblVRPRange))
            pntVRP.X = cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconY, _
                          tblCampSTPT(NavOffsetStpt).FalconX, _
                          dblVRPBearing, _
                          CInt(dblVRPRange))


            ' This overwrites any pntPUP left by an earlier VIP-mode call.
            pntPUP.Y = cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconY, _
                          tblCampSTPT(NavOffsetStpt).FalconX, _
                          dblVRPPUPBearing, _
                          CInt(dblVRPPUPRange))
            pntPUP.X = cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconY, _
                          tblCampSTPT(NavOffsetStpt).FalconX, _
                          dblVRPPUPBearing, _
                          CInt(dblVRPPUPRange))

            ' OA ------------------------------------------------------------------------

            pntOA1.Y = cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconY, _
                           tblCampSTPT(NavOffsetStpt).FalconX, _
                           dblOA1_2Bearing, _
                           CInt(dblOA1_2Range))
            pntOA1.X = cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconY, _
                           tblCampSTPT(NavOffsetStpt).FalconX, _
                           dblOA1_2Bearing, _
                           CInt(dblOA1_2Range))

            pntOA2.Y = cntPopUp.NewPos_N(tblCampSTPT(NavOffsetStpt).FalconY, _
                           tblCampSTPT(NavOffsetStpt).FalconX, _
                           dblOA2_2Bearing, _
                           CInt(dblOA2_2Range))
            pntOA2.X = cntPopUp.NewPos_E(tblCampSTPT(NavOffsetStpt).FalconY, _
                           tblCampSTPT(NavOffsetStpt).FalconX, _
                           dblOA2_2Bearing, _
                           CInt(dblOA2_2Range))

         End If

      End With

   End Sub

   ''' <summary>
   ''' Each row except the last receives the midpoint, track and distance of the leg from that row
   ''' to the next one. The last row keeps whatever values it already had. Unlike MissionHalfPoints,
   ''' every pair is processed, including rows with zero coordinates.
   ''' </summary>
   Public Sub CallsignHalfPoints()

      Dim intSTPT As Integer
      Dim ptPoint1, ptPoint2 As PointF

      ' With fewer than two rows the upper bound is below zero, so the loop does not run and
      ' nothing is written.
      For intSTPT = 0 To tblCampSTPT.Count - 2

         With tblCampSTPT(intSTPT)

            ' The point's X comes from FalconX and its Y from FalconY, which is the same order
            ' MissionHalfPoints uses.
            ptPoint1.X = .FalconX
            ptPoint1.Y = .FalconY

         End With

         With tblCampSTPT(intSTPT + 1)

            ptPoint2.X = .FalconX
            ptPoint2.Y = .FalconY

         End With

         ' The midpoint is returned as PointF and stored as Decimal in the row's
         ' HalfWayX/HalfWayY.
         Dim ptTemp As PointF = objC.HalfWay(ptPoint1, ptPoint2)

         tblCampSTPT(intSTPT).HalfWayX = CDec(ptTemp.X)
         tblCampSTPT(intSTPT).HalfWayY = CDec(ptTemp.Y)
         ' The track (degrees) is passed through Single before storing.
         ' MissionHalfPoints stores objC.Track as returned.
         tblCampSTPT(intSTPT).Track = CDec(CSng(objC.Track(ptPoint1, ptPoint2)))
         ' The raw distance from objC.Distance is divided by P.NM_TO_FT before it is stored.
         tblCampSTPT(intSTPT).Distance = objC.Distance(ptPoint1, ptPoint2) / P.NM_TO_FT

      Next intSTPT

   End Sub

   ''' <summary>
   ''' Fills the leg midpoint, track and distance for tblMissionSTPT the same way CallsignHalfPoints
   ''' does, but it skips legs whose first point has a zero X.
   ''' </summary>
   Public Sub MissionHalfPoints()

      Dim intMSTPT As Integer
      Dim ptPoint1, ptPoint2 As PointF

      For intMSTPT = 0 To tblMissionSTPT.Count - 2

         With tblMissionSTPT(intMSTPT)

            ptPoint1.X = .FalconX
            ptPoint1.Y = .FalconY

         End With

         With tblMissionSTPT(intMSTPT + 1)

            ptPoint2.X = .FalconX
            ptPoint2.Y = .FalconY

         End With

         ' Only the first point's FalconX is checked. A skipped row keeps its previous HalfWay,
         ' Track and Distance values, and a nonzero row followed by an all-zero row is still
         ' processed.
         If ptPoint1.X <> 0 Then

            Dim ptTemp As PointF = objC.HalfWay(ptPoint1, ptPoint2)

            tblMissionSTPT(intMSTPT).HalfWayX = CDec(ptTemp.X)
            tblMissionSTPT(intMSTPT).HalfWayY = CDec(ptTemp.Y)
            tblMissionSTPT(intMSTPT).Track = objC.Track(ptPoint1, ptPoint2)
            tblMissionSTPT(intMSTPT).Distance = objC.Distance(ptPoint1, ptPoint2) / P.NM_TO_FT

         End If

      Next intMSTPT

   End Sub

   ''' <summary>
   ''' Maps a north/east position onto drawing pixels, relative to an upper-left corner. For
   ''' example, upper-left N 1000 and E 200, position N 900 and E 300, at scale 0.5, gives X 50 and
   ''' Y 50. Pixel Y grows as North decreases.
   ''' </summary>
   Private Function ScalePointToMap(ByVal dblUpperL_N As Double, _
                                    ByVal dblUpperL_E As Double, _
                                    ByVal North As Double, _
                                    ByVal East As Double, _
                                    ByVal dblscalefactor As Double) As Point

      Dim DrawPoint As Point

      ' A zero North or East is treated as no position and returns (0,0). Both operands of Or are
      ' always evaluated.
      If North = 0 Or East = 0 Then
         DrawPoint.X = 0
         DrawPoint.Y = 0
         Return DrawPoint
      Else
         ' CInt rounds the scaled value to the nearest integer, with .5 going to the even value,
         ' so 12.5 gives 12.
         DrawPoint.Y = CInt((dblUpperL_N - North) * dblscalefactor)
         DrawPoint.X = CInt((East - dblUpperL_E) * dblscalefactor)

         Return DrawPoint
      End If

   End Function

   ''' <summary>
   ''' Mod works on the Double value directly. For example, 4 and -4 return True, and 3 and 2.5
   ''' return False.
   ''' </summary>
   Public Function IsEven(ByVal Number As Double) As Boolean

      Return Number Mod 2 = 0

   End Function

   ''' <summary>
   ''' Chain for X: the mouse pixel is divided by the zoom factor, added to the MapPoint origin, and
   ''' divided by PixelsPerMapUnit. For example, a 4096-pixel image on a 1024-unit map gives 4
   ''' pixels per unit; MapPoint.X 400 with mouse X 200 at zoom 2 gives (400+100)/4 = 125. Y is
   ''' computed the same way and then flipped.
   ''' </summary>
   Public Sub SetPosLabels()

      ' **************************************************************************************************
      ' Purpose   : Sets position labels
      ' Inputs    : Mouse_x and Mouse_y 
      ' Outputs   : Zoom and Orginal points labels and current cursor position label.
      ' Revision  : 1.0.0 - Initial Version
      '
      ' **************************************************************************************************

      Dim strCoordinates As String
      Dim strNorth As String
      Dim strEast As String

      lblZoom.Text = CStr(MapZoom)
      lblOrig.Text = "X: " & CStr(MapPoint.X) & " Y: " & CStr(MapPoint.Y)

      lblMouse.Text = "X: " & CStr(MousePos.X) & " Y: " & CStr(MousePos.Y)
      ' Dividing by the zoom factor turns the control's pixel position into an unzoomed image
      ' pixel before the map origin is added.
      Dim dblScaleFactor As Double = cntMap.ZoomFactor

      Dim fltCalcX As Single = CSng(MousePos.X / dblScaleFactor)
      Dim fltCalcY As Single = CSng(MousePos.Y / dblScaleFactor)

      Dim intReverseY, intScaledX, PixelsPerMapUnit As Single
      Dim intImageRes As Integer
      Dim intMapReverser As Integer
      Dim intMapDimentions As Integer

      If Not IsNothing(cntMap.Image) Then
         ' The image width sets the pixel resolution. If no image is loaded, a width of 2048 is
         ' assumed.
         intImageRes = cntMap.Image.Width
      Else
         intImageRes = 2048
      End If

      ' The theater size from the first campaign entry is used only when it is at least 1024.
      ' Otherwise, or when there is no entry, blnLargeThr chooses 2048 or 1024.
      If Not IsNothing(CampaignTable(0)) Then
         If CampaignTable(0).TheaterSizeX < 1024 Then
            If blnLargeThr Then
               intMapDimentions = 2048
            Else
               intMapDimentions = 1024
            End If
         Else
            intMapDimentions = CampaignTable(0).TheaterSizeX
         End If
      Else
         If blnLargeThr Then
            intMapDimentions = 2048
         Else
            intMapDimentions = 1024
         End If
      End If

      ' This guarantees a map size of at least 1024, so the divisor below is never zero.
      intMapDimentions = Math.Max(intMapDimentions, 1024)

      intMapReverser = intMapDimentions

      PixelsPerMapUnit = CSng(intImageRes / intMapDimentions)

      intScaledX = CSng((MapPoint.X + fltCalcX) / PixelsPerMapUnit)
      intReverseY = CSng((MapPoint.Y + fltCalcY) / PixelsPerMapUnit)

      CurPos.X = intScaledX
      ' Image Y grows downward and map Y grows upward, so the result is subtracted from the map
      ' size. On a 1024 map, a scaled Y of 24 becomes 1000.
      CurPos.Y = intMapReverser - intReverseY

      lblPos.Text = "X: " & CStr(Math.Round(CurPos.X, 1)) & " Y: " & CStr(Math.Round(CurPos.Y, 1))

      ' CurFeet keeps X and Y in the same order as CurPos. The coordinate, terrain and variation
      ' calls below take the Y value first.
      CurFeet.X = CSng(CurPos.X * P.KM_TO_FT)
      CurFeet.Y = CSng(CurPos.Y * P.KM_TO_FT)

      lblFeet.Text = "X: " & CStr(CurFeet.X) & " Y: " & CStr(CurFeet.Y)

      strCoordinates = objC.FeetToCoordsBoth(CurFeet.Y, CurFeet.X)
      strNorth = objC.GetNorthDeg(strCoordinates)
      strEast = objC.GetEastDeg(strCoordinates)

      lblCoordinates.Text = "N " & strNorth & " - E " & strEast

      If terrainLoaded Then
         ' Elevation is rounded to whole units and followed by a foot mark. When no terrain is
         ' loaded, the label shows "No L2" instead.
         lblElv.Text = CStr(Math.Round(GetTerrainHeight(CurFeet.Y, CurFeet.X), 0)) & "'"
      Else
         lblElv.Text = "No L2"
      End If

      If blnGotMagVar Then
         Dim VAR As Single = GetMagVar(CurFeet)
         Dim DIR As String
         ' A negative variation is shown as W and any other value as E, with the sign removed. For
         ' example, -3.456 rounds to -3.46 and is shown as "VAR 3.46 W".
         If VAR < 0 Then
            DIR = "W"
         Else
            DIR = "E"
         End If
         lblVar.Text = "VAR " & Format(Math.Abs(Math.Round(VAR, 2)), "#0.00") & " " & DIR
         lblVar.Visible = True
      Else
         lblVar.Visible = False
      End If

      ' Runs after CurPos and CurFeet are updated, so MouseContact sees the current cursor
      ' position.
      Call MouseContact()

   End Sub

   ''' <summary>
   ''' Returns the index of the first PPT row whose code is "0" or empty, checking rows 0 through
   ''' 13. cntDTC.blnCamp_TE chooses between the campaign table and the mission table. If all 14
   ''' rows are filled, it returns 14. For example, if rows 0 to 2 are filled and row 3 is empty, it
   ''' returns 3. The Integer is returned boxed as Object.
   ''' </summary>
   Public Function CheckLastPPT() As Object

      Dim intPPTCount As Integer = 0

      If cntDTC.blnCamp_TE Then

         While intPPTCount <> 14

            If tblCampPPT(intPPTCount).code = "0" Or tblCampPPT(intPPTCount).code = "" Then
               Return intPPTCount
            End If

            intPPTCount = intPPTCount + 1

         End While

      Else

         While intPPTCount <> 14

            If tblMissionPPT(intPPTCount).code = "0" Or tblMissionPPT(intPPTCount).code = "" Then
               Return intPPTCount
            End If

            intPPTCount = intPPTCount + 1

         End While

      End If

      Return intPPTCount

   End Function

   ''' <summary>
   ''' Returns the centre of the box that encloses campaign steerpoints 0 to 24. Row 0 seeds the box
   ''' without any check, so its values count even when they are zero. Rows 1 to 24 count only on
   ''' the axes where they are nonzero.
   ''' </summary>
   Public Function FltplanCenter() As PointF

      Dim ptCenter As PointF
      Dim fltHighY As Single = tblCampSTPT(0).FalconY
      Dim fltLowY As Single = tblCampSTPT(0).FalconY
      Dim fltHighX As Single = tblCampSTPT(0).FalconX
      Dim fltLowX As Single = tblCampSTPT(0).FalconX
      Dim intSTPT As Integer = 1

      While intSTPT <= 24

         ' X and Y are filtered separately, so a row with Y set and X zero still widens the Y
         ' range.
         If (tblCampSTPT(intSTPT).FalconY <> 0) Then

            If (tblCampSTPT(intSTPT).FalconY > fltHighY) Then
               fltHighY = tblCampSTPT(intSTPT).FalconY
            End If

            If (tblCampSTPT(intSTPT).FalconY < fltLowY) Then
               fltLowY = tblCampSTPT(intSTPT).FalconY
            End If

         End If

         If (tblCampSTPT(intSTPT).FalconX <> 0) Then

            If (tblCampSTPT(intSTPT).FalconX > fltHighX) Then
               fltHighX = tblCampSTPT(intSTPT).FalconX
            End If

            If (tblCampSTPT(intSTPT).FalconX < fltLowX) Then
               fltLowX = tblCampSTPT(intSTPT).FalconX
            End If

         End If

         intSTPT += 1

      End While

      ' The centre is the midpoint of each range. For example, Y values from 100 to 300 give a
      ' centre Y of 200.
      Dim fltCenterY As Single = fltLowY + ((fltHighY - fltLowY) / 2.0F)
      Dim fltCenterX As Single = fltLowX + ((fltHighX - fltLowX) / 2.0F)

      ptCenter.X = fltCenterX
      ptCenter.Y = fltCenterY

      Return ptCenter

   End Function

   ''' <summary>
   ''' Returns one corner of the box around the waypoints of FlightTable(Flight). Grid values are
   ''' doubled, and Y is flipped against GameWorldH. When NW_SE is True the result is (smallest X,
   ''' top edge); otherwise it is (largest X, bottom edge). For example, with GridY values 100 and
   ''' 300 and GameWorldH 2048, the Y values are 1448 and 1848.
   ''' </summary>
   Public Function FindFlightPoints(ByVal Flight As Integer, ByVal NW_SE As Boolean) As Point

      Dim NorthEast As Point
      Dim SouthWest As Point

      ' Get North most waypoint
      Dim MostNorth As Single = 0
      ' MostNorth starts at 0 and MostWest starts at 1024. Grid values outside 0..1024 therefore
      ' never replace the start value on that side. With no waypoints, the seeds are returned
      ' after scaling.
      For i As Integer = 0 To CType(FlightTable(Flight), BMSUtils.Unit).numWaypoints - 1
         Dim temp As Single = CType(FlightTable(Flight), BMSUtils.Unit).waypoints(i).GridY
         If MostNorth < temp Then
            MostNorth = temp
         End If
      Next

      ' Get West most waypoint
      Dim MostWest As Single = 1024
      For i As Integer = 0 To CType(FlightTable(Flight), BMSUtils.Unit).numWaypoints - 1
         Dim temp As Single = CType(FlightTable(Flight), BMSUtils.Unit).waypoints(i).GridX
         If MostWest > temp Then
            MostWest = temp
         End If
      Next

      ' Scale above numbers to fit this app
      MostNorth = MostNorth * 2
      MostWest = MostWest * 2

      ' Fill NorthWest point
      NorthEast.X = CInt(MostWest)
      ' The variable NorthEast holds the upper-left corner: the smallest X, with the largest Y
      ' flipped into screen space.
      NorthEast.Y = CInt(GameWorldH - MostNorth)

      ' Get South most waypoint
      Dim MostSouth As Single = 1024
      ' MostSouth starts at 1024 and MostEast starts at 0, mirroring the seeds used for the north
      ' and west scans.
      For i As Integer = 0 To CType(FlightTable(Flight), BMSUtils.Unit).numWaypoints - 1
         Dim temp As Single = CType(FlightTable(Flight), BMSUtils.Unit).waypoints(i).GridY
         If MostSouth > temp Then
            MostSouth = temp
         End If
      Next

      ' Get East most waypoint
      Dim MostEast As Single = 0
      For i As Integer = 0 To CType(FlightTable(Flight), BMSUtils.Unit).numWaypoints - 1
         Dim temp As Single = CType(FlightTable(Flight), BMSUtils.Unit).waypoints(i).GridX
         If MostEast < temp Then
            MostEast = temp
         End If
      Next

      ' Scale above numbers to fit this app
      MostSouth = MostSouth * 2
      MostEast = MostEast * 2

      ' Fill SouthEast point
      SouthWest.X = CInt(MostEast)
      ' The variable SouthWest holds the lower-right corner: the largest X, with the smallest Y
      ' flipped.
      SouthWest.Y = CInt(GameWorldH - MostSouth)

      If NW_SE Then
         Return NorthEast
      Else
         Return SouthWest
      End If

   End Function

   ''' <summary>
   ''' When the pointer rests over the map group, both selection list boxes are hidden.
   ''' </summary>
   Private Sub grpMap_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpMap.MouseHover

      lsbSelect.Visible = False
      lsbTanker.Visible = False

   End Sub

   ''' <summary>
   ''' Each call advances a three-step cycle. The first click sets point 1, the second sets point 2
   ''' and shows the track and distance, and the third only clears both points, so the fourth click
   ''' starts a new measurement. The click position is taken from CurFeet, not from MouseX/MouseY,
   ''' which are used only to place the labels.
   ''' </summary>
   Public Sub MeasurePoints(ByVal MouseX As Integer, ByVal MouseY As Integer)

      ' **************************************************************************************************
      ' Purpose   : Box two points for measuring
      ' Inputs    : Mouse location X and Y and left button
      ' Outputs   : Calculated track (magnetic) and distance (nm)
      ' Revision  : 1.0.0 - Initial Version
      '
      ' **************************************************************************************************

      Dim strLoc As String
      Dim strNorth As String
      Dim strEast As String
      Dim ptTemp1, ptTemp2 As PointF

      ' reset if two points are selected when left-clicking on the map
      If blnPoint1 And blnPoint2 Then
         blnPoint1 = False
         blnPoint2 = False
         lblPoint1.Visible = False
         lblPoint2.Visible = False
         lblCoords1.Visible = False
         lblCoords2.Visible = False
         lblTrackDist.Visible = False
         Exit Sub
      End If

      strLoc = objC.FeetToCoordsBoth(CurFeet.Y, CurFeet.X)
      strNorth = objC.GetNorthDeg(strLoc)
      strEast = objC.GetEastDeg(strLoc)

      ' sets the first measure point
      If Not blnPoint1 Then

         blnPoint1 = True
         ' The marker label is placed 10 pixels left of and 3 pixels above the click, and the
         ' coordinate label 70 pixels left of and 14 pixels above it.
         lblPoint1.Location = New Point(MouseX - 10, MouseY - 3)
         lblPoint1.BackColor = Color.Transparent
         lblPoint1.Visible = True

         Point1.X = CurFeet.X
         Point1.Y = CurFeet.Y

         lblCoords1.Text = "N " & strNorth & " - E " & strEast
         lblCoords1.Location = New Point(MouseX - 70, MouseY - 14)
         lblCoords1.Visible = True
         Exit Sub

      ElseIf Not blnPoint2 Then

         ' Sets the second measure point
         blnPoint2 = True
         lblPoint2.Location = New Point(MouseX - 10, MouseY - 3)
         lblPoint2.Visible = True

         Point2.X = CurFeet.X
         Point2.Y = CurFeet.Y

         lblCoords2.Text = "N " & strNorth & " - E " & strEast
         lblCoords2.Location = New Point(MouseX - 70, MouseY - 14)
         lblCoords2.Visible = True

         ' Bring them up front so we can see how we did
         lblPoint2.BringToFront()
         lblCoords2.BringToFront()

      End If

      ' This is reached only from the point-2 step, because the point-1 step exits and the reset
      ' path exits earlier.
      If blnPoint1 And blnPoint2 Then

         Dim TrackStr As String
         Dim Trk As Single
         Dim Dist As Single

         ' Move one of the labels 25 pixels down
         If (Point1.X > Point2.X) Then
            lblCoords2.Location = New Point(lblCoords2.Location.X, lblCoords2.Location.Y + 25)
         Else
            lblCoords1.Location = New Point(lblCoords1.Location.X, lblCoords1.Location.Y + 25)
         End If

         ' X and Y are swapped here: each temporary point gets the north (Y) feet value as X and
         ' the east (X) feet value as Y before the track and distance calls.
         ptTemp1.X = Point1.Y
         ptTemp1.Y = Point1.X
         ptTemp2.X = Point2.Y
         ptTemp2.Y = Point2.X

         Trk = CSng(Math.Round(objC.Track(ptTemp1, ptTemp2), 1))
         Dist = CSng(objC.Distance(ptTemp1, ptTemp2))

         ' The distance is divided by P.NM_TO_FT and then rounded to one decimal place.
         Dist = CSng(Math.Round(Dist / P.NM_TO_FT, 1))

         ' Pads the track to three digits before the decimal point. For example, 5.5 becomes
         ' "005.5", 45 becomes "045" and 123.4 stays "123.4". A track that rounds up to 10 is
         ' padded as "010".
         If Trk < 10 Then
            TrackStr = "00" & CStr(Trk)
         ElseIf Trk >= 10 And Trk < 100 Then
            TrackStr = "0" & CStr(Trk)
         Else
            TrackStr = CStr(Trk)
         End If

         lblTrackDist.Text = "Trk: " & TrackStr & vbNewLine & "Dst: " & CStr(Dist)
         lblTrackDist.Visible = True

      End If

   End Sub

   ''' <summary>
   ''' blnRecon is True when at least one of the listed SAM checkboxes is checked, and False
   ''' otherwise.
   ''' </summary>
   Private Sub Recon()

      If chbSA2.CheckState = CheckState.Checked Or _
         chbSA3.CheckState = CheckState.Checked Or _
         chbSA4.CheckState = CheckState.Checked Or _
         chbSA4.CheckState = CheckState.Checked Or _
         chbSA5.CheckState = CheckState.Checked Or _
         chbSA6.CheckState = CheckState.Checked Or _
         chbSA8.CheckState = CheckState.Checked Or _
         chbSA13.CheckState = CheckState.Checked Or _
         chbSA15.CheckState = CheckState.Checked Or _
         chbSA17.CheckState = CheckState.Checked Or _
         chbSA19.CheckState = CheckState.Checked Or _
         chbChapparal.CheckState = CheckState.Checked Or _
         chbCrotale.CheckState = CheckState.Checked Or _
         chbRoland.CheckState = CheckState.Checked Or _
         chbSkyGuard.CheckState = CheckState.Checked Or _
         chbNike.CheckState = CheckState.Checked Or _
         chbHawk.CheckState = CheckState.Checked Then

         blnRecon = True

      Else

         blnRecon = False

      End If

   End Sub

   ''' <summary>
   ''' Roster is treated as a 32-bit mask in which vehicle slot k owns bits 2k and 2k+1. A slot
   ''' counts as operating when either of its bits is set. For example, Roster 4 (binary 100) sets
   ''' bit 2, so slot 1 is operating. The name of slot 0 chooses the branch; within a branch, the
   ''' first matching slot with a set bit returns True.
   ''' </summary>
   Private Function SamRadarAlive(ByVal Roster As Integer, ByVal CT As Integer) As Boolean

      Dim blnValue As Boolean = True
      ' x is the unit index that GetUnitNr returns for the class entry CT, and all the unit and
      ' vehicle lookups below use it.
      Dim x As Integer = GetUnitNr(CT)
      Dim CallSign As String = L.FixName(UnitDataEntries(x).Name)
      Dim VT As Integer = UnitDataEntries(x).VehicleType(0)
      Dim VD As Integer = classTableEntries(VT).dataType
      Dim Name As String = L.FixName(VehicleDataEntries(VD).Name)
      ' The BitArray is built from a single Integer, so it has 32 bits. Bit i is bit i of Roster,
      ' counting from the least significant bit. Any index of 32 or more makes the indexer throw.
      Dim bitTemp() As Integer = New Integer() {Roster}
      Dim UnitRoster As New BitArray(bitTemp)

      ' When this class flag is 1, the unit is handled as a SAM vehicle unit. Otherwise the call
      ' sign decides which vehicle names count.
      If classTableEntries(CT).vuClassData.classInfo_(3) = 1 Then

         ' Unit is Sam Vehicle
         ' Special Case for NAVY

         If InStr(Name, "SA-11") > 0 Or _
            InStr(Name, "SA-13") > 0 Or _
            InStr(Name, "SA-15") > 0 Or _
            InStr(Name, "SA-17") > 0 Or _
            InStr(Name, "Chapparal") > 0 Or _
            InStr(Name, "Crotale") > 0 Or _
            InStr(Name, "Roland") > 0 Then

            ' Loop Short Range Searchs using subunits
            For k As Integer = 0 To L.VEHICLES_PER_UNIT - 1
               ' Each slot's vehicle name is checked in turn. A slot whose data type is -1 is
               ' skipped.
               VT = UnitDataEntries(x).VehicleType(k)
               VD = classTableEntries(VT).dataType
               If (VD <> -1) Then
                  Name = L.FixName(VehicleDataEntries(VD).Name)
                  ' A name that fails a check only sets blnValue to False. The result becomes True
                  ' only through an early return, so if no slot matches, the loop ends with False.
                  If Name = "SA-11" Or Name = "SA-11 (9K37-M1)" Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If Name = "SA-17" Or Name = "SA-17 (9K37-M2)" Or InStr(Name, "SA-13") > 0 Or _
                     InStr(Name, "SA-15") > 0 Or InStr(Name, "Chapparal") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "Crotale") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "Roland") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
               End If
            Next

         Else ' All Non Search SAMs

            ' The radar vehicle value 255 is treated as no radar. Any other value reads only that
            ' slot's first bit. For example, radar vehicle 3 reads bit 6.
            If UnitDataEntries(x).RadarVehicle = 255 Then
               blnValue = False
            Else
               blnValue = UnitRoster(UnitDataEntries(x).RadarVehicle * 2)
            End If
         End If

      Else ' Non-Vehicle (Non-Convoy) HQ, TANK, SP Guns and Shorad
         ' For HQ units, any slot whose name contains SA-8, SA-13, SA-15, Crotale or Roland and
         ' has a set bit returns True.
         If CallSign = "HQ" Then
            For k As Integer = 0 To L.VEHICLES_PER_UNIT - 1
               VT = UnitDataEntries(x).VehicleType(k)
               VD = classTableEntries(VT).dataType
               If (VD <> -1) Then
                  Name = L.FixName(VehicleDataEntries(VD).Name)
                  If InStr(Name, "SA-8") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "SA-13") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "SA-15") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "Crotale") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "Roland") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
               End If
            Next
         ElseIf CallSign = "Tank" Then
            For k As Integer = 0 To L.VEHICLES_PER_UNIT - 1
               VT = UnitDataEntries(x).VehicleType(k)
               VD = classTableEntries(VT).dataType
               If (VD <> -1) Then
                  Name = L.FixName(VehicleDataEntries(VD).Name)
                  If InStr(Name, "SA-13") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "2S6") > 0 Or InStr(Name, "SA-19") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "Crotale") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "Roland") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
               End If
            Next
         ElseIf CallSign = "SP Guns" Then
            For k As Integer = 0 To L.VEHICLES_PER_UNIT - 1
               VT = UnitDataEntries(x).VehicleType(k)
               VD = classTableEntries(VT).dataType
               If (VD <> -1) Then
                  Name = L.FixName(VehicleDataEntries(VD).Name)
                  If InStr(Name, "SA-13") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
               End If
            Next
         ElseIf CallSign = "SHORAD" Then
            For k As Integer = 0 To L.VEHICLES_PER_UNIT - 1
               VT = UnitDataEntries(x).VehicleType(k)
               VD = classTableEntries(VT).dataType
               If (VD <> -1) Then
                  Name = L.FixName(VehicleDataEntries(VD).Name)
                  If Name = "SA-8" Or Name = "SA-8 (9K33)" Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If Name = "SA-13" Or Name = "SA-13 (9K35)" Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If Name = "SA-15" Or Name = "SA-15 (9K330)" Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If Name = "SA-19" Or Name = "SA-19 (2K22)" Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "Crotale") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
                  If InStr(Name, "Roland") > 0 Then
                     If (UnitRoster(k * 2) = True) Or (UnitRoster(k * 2 + 1) = True) Then ' Main And Sub Are Operating
                        blnValue = True
                        Return blnValue
                     Else
                        blnValue = False
                     End If
                  Else
                     blnValue = False
                  End If
               End If
            Next
         Else
            ' Any other call sign gives False without checking the roster.
            blnValue = False
         End If
      End If

      Return blnValue

   End Function

#End Region

#Region " Properties "

#End Region

End Class

#End Region
