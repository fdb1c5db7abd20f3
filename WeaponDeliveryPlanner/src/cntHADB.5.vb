' Loads the target steerpoint and the entry before it, used as IP, from the campaign or mission
' table chosen by strDTC and blnCampTE. When no table supplies a target, it falls back to the
' selected flight's waypoints, then shows both positions as north, east and elevation labels and
' passes control to ProgramFlow. CampTE sets the source buttons and reruns that load. Draw crops
' bitThrMap around decOrig_TGT at the current zoom and overlays steerpoints, markpoints and the
' VRP, PUP, OA1 and OA2 route, so it centres on whatever Get_Coords last stored. Bearing,
' Distance, NewPos_N and NewPos_E are flat-plane helpers on north and east values; NewPos_N and
' NewPos_E pass the angle straight to Cos and Sin.
Imports System.Math

Partial Public Class cntHADB
    Inherits System.Windows.Forms.UserControl

#Region "variables"
#Region "waypoint"
#End Region
#Region "Camp/TE"
#End Region
#Region "COORDS"
    'OBS
#End Region
#Region "CampFlag Checking"
    'True = Campaign; False = Flight;
#End Region
#Region "SatMap"
#End Region
#Region "Flags"
#End Region

#End Region

#Region "Coordinate Lib"
    ''' <summary>
    ''' Does nothing unless blnLoadedFlag is set. The target is numWaypoint.Value as a zero-based
    ''' index and the IP is the entry before it; for example, numWaypoint 5 reads index 4 as target
    ''' and index 3 as IP. It ends either by filling labels and calling ProgramFlow(False), or by
    ''' parking the target at a fixed default and refilling labels through FillLabelsBMS or
    ''' FillLabelsAF.
    ''' </summary>
    Public Sub Get_Coords()
        If blnLoadedFlag = True Then
            ' With blnVersion False the source is forced to the campaign table, whatever CampTE
            ' selected.
            If blnVersion = False Then
                strDTC = "Camp"
            End If
            '**********************************************************************************
            Dim i As Integer
            Dim j As Integer
            For i = 0 To 24
the1:
            Next
            Dim CampSTPT As Integer
            CampSTPT = numWaypoint.Value - 1
            Dim ip As Integer
            ip = CampSTPT - 1

            '***************** INITIALIZE GLOBALS *********************************************
            decOrig_TGT.X = 0
            decOrig_TGT.Y = 0
            '**************** CAMPAIGN **********************************************************
            If fclsMain.cntDataCard.Precision = True Then
                Select Case strDTC
#Region "Camp"
                    ' Picking Camp or TE also records the choice in blnCampTE, which the "Both"
                    ' case and Draw use later to read the same table.
                    Case Is = "Camp"
                        blnCampTE = True
                        decOrig_IP.X = fclsMain.tblCampSTPT(ip).FalconX
                        decOrig_IP.Y = fclsMain.tblCampSTPT(ip).FalconY
                        decOrig_IP.Z = fclsMain.tblCampSTPT(ip).FalconZ
                        decOrig_TGT.X = fclsMain.tblCampSTPT(CampSTPT).FalconX
                        decOrig_TGT.Y = fclsMain.tblCampSTPT(CampSTPT).FalconY
                        decOrig_TGT.Z = fclsMain.tblCampSTPT(CampSTPT).FalconZ
#End Region
#Region "Flight"
                    Case Is = "TE"
                        blnCampTE = False
                        decOrig_IP.X = fclsMain.tblMissionSTPT(ip).FalconX
                        decOrig_IP.Y = fclsMain.tblMissionSTPT(ip).FalconY
                        decOrig_IP.Z = fclsMain.tblMissionSTPT(ip).FalconZ
                        decOrig_TGT.X = fclsMain.tblMissionSTPT(CampSTPT).FalconX
                        decOrig_TGT.Y = fclsMain.tblMissionSTPT(CampSTPT).FalconY
                        decOrig_TGT.Z = fclsMain.tblMissionSTPT(CampSTPT).FalconZ
#End Region
                    ' "Both" leaves blnCampTE unchanged and reads whichever table it already
                    ' points at.
                    Case Is = "Both"
                        If blnCampTE Then
                            decOrig_IP.X = fclsMain.tblCampSTPT(ip).FalconX
                            decOrig_IP.Y = fclsMain.tblCampSTPT(ip).FalconY
                            decOrig_IP.Z = fclsMain.tblCampSTPT(ip).FalconZ
                            decOrig_TGT.X = fclsMain.tblCampSTPT(CampSTPT).FalconX
                            decOrig_TGT.Y = fclsMain.tblCampSTPT(CampSTPT).FalconY
                            decOrig_TGT.Z = fclsMain.tblCampSTPT(CampSTPT).FalconZ
                        Else
                            decOrig_IP.X = fclsMain.tblMissionSTPT(ip).FalconX
                            decOrig_IP.Y = fclsMain.tblMissionSTPT(ip).FalconY
                            decOrig_IP.Z = fclsMain.tblMissionSTPT(ip).FalconZ
                            decOrig_TGT.X = fclsMain.tblMissionSTPT(CampSTPT).FalconX
                            decOrig_TGT.Y = fclsMain.tblMissionSTPT(CampSTPT).FalconY
                            decOrig_TGT.Z = fclsMain.tblMissionSTPT(CampSTPT).FalconZ
                        End If

                    ' "None" or an unknown source leaves the sub with the target cleared, skipping
                    ' the fallback, the label update and ProgramFlow.
                    Case Is = "None"
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select
            End If
            '****************** AF Flight ******************************************************
            If decOrig_TGT.X = 0 And decOrig_TGT.Y = 0 Then
                ' All reads come before any write, so an exception here leaves decOrig_IP and
                ' decOrig_TGT untouched. The exception is caught and ignored, and the flow
                ' continues to the no-target test.
                Try
                    ' A FlightNR of zero skips the fallback and leaves the target at zero.
                    If fclsMain.FlightNR <> 0 Then
                        Dim ipsx As Single
                        Dim ipsy As Single
                        Dim ipsz As Single
                        Dim tgtsx As Single
                        Dim tgtsy As Single
                        Dim tgtsz As Single


                        ' Grid values get 0.5 added so the position lands mid-cell before scaling
                        ' by C.KM_TO_FT; for example, GridX 40 becomes 40.5 times C.KM_TO_FT.
                        ' Heights are GridZ times 10.
                        ipsx = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(ip).GridX) + 0.5
                        ipsy = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(ip).GridY) + 0.5
                        ipsz = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(ip).GridZ)
                        tgtsx = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(CampSTPT).GridX) + 0.5
                        tgtsy = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(CampSTPT).GridY) + 0.5
                        tgtsz = (CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).waypoints(CampSTPT).GridZ)

                        decOrig_IP.X = ipsx * C.KM_TO_FT
                        decOrig_IP.Y = ipsy * C.KM_TO_FT
                        decOrig_IP.Z = ipsz * 10
                        decOrig_TGT.X = tgtsx * C.KM_TO_FT
                        decOrig_TGT.Y = tgtsy * C.KM_TO_FT
                        decOrig_TGT.Z = tgtsz * 10
                    End If
                Catch ex As Exception

                End Try
            End If

            '**************************************************************************************
            '****************** CALC COORDINATES **************************************************
            If decOrig_TGT.X = 0 Then
                ' Still no target: every coordinate label is hidden and both target flags are
                ' cleared.
                lblTGT_N.Visible = False
                lblTGT_E.Visible = False
                lblTGT_elv.Visible = False
                lblIP_N.Visible = False
                lblIP_E.Visible = False
                lblIP_elv.Visible = False
                blnGotTGT = False
                blnDoVIP = False
                ' The fixed default gives Draw a non-zero centre to crop around.
                decOrig_TGT.X = 1510000
                decOrig_TGT.Y = 1510000
                If blnVersion = True Then
                    FillLabelsBMS()
                Else
                    FillLabelsAF()
                End If
            Else
                ' Only IP X is tested. When it is zero, only the target row is shown and blnDoVIP
                ' is cleared; otherwise both rows show and blnDoVIP is set.
                If decOrig_IP.X = 0 Then
                    lblTGT_N.Visible = True
                    lblTGT_E.Visible = True
                    lblTGT_elv.Visible = True
                    lblIP_N.Visible = False
                    lblIP_E.Visible = False
                    lblIP_elv.Visible = False
                    blnGotTGT = True
                    blnDoVIP = False
                Else
                    lblTGT_N.Visible = True
                    lblTGT_E.Visible = True
                    lblTGT_elv.Visible = True
                    lblIP_N.Visible = True
                    lblIP_E.Visible = True
                    lblIP_elv.Visible = True
                    blnGotTGT = True
                    blnDoVIP = True
                End If
                ' blnGettingCoords stays raised during the conversion and is lowered before
                ' ProgramFlow runs.
                blnGettingCoords = True
                Dim VipCoords As String
                Dim tgtcrd As String
                ' FeetToCoordsBoth takes Y before X and returns one combined string, which
                ' GetNorthDeg and GetEastDeg then split.
                tgtcrd = objC.FeetToCoordsBoth(decOrig_TGT.Y, decOrig_TGT.X)
                TgtPiont.North = objC.GetNorthDeg(tgtcrd)
                TgtPiont.East = objC.GetEastDeg(tgtcrd)
                Dim dblZ As Double
                If IsNumeric(decOrig_TGT.Z) Then
                    dblZ = decOrig_TGT.Z
                Else
                    dblZ = 0
                End If
                ' Elevation is rounded to a whole number and made positive; for example, -1234.6
                ' becomes 1235.
                TgtPiont.Elv = Abs(Math.Round(dblZ, 0))
                VipCoords = objC.FeetToCoordsBoth(decOrig_IP.Y, decOrig_IP.X)
                IpPiont.North = objC.GetNorthDeg(VipCoords)
                IpPiont.East = objC.GetEastDeg(VipCoords)
                If IsNumeric(decOrig_IP.Z) Then
                    dblZ = decOrig_IP.Z
                Else
                    dblZ = 0
                End If
                IpPiont.Elv = Abs(Math.Round(dblZ, 0))

                lblTGT_N.Text = TgtPiont.North
                lblTGT_E.Text = TgtPiont.East
                lblTGT_elv.Text = TgtPiont.Elv

                lblIP_N.Text = IpPiont.North
                lblIP_E.Text = IpPiont.East
                lblIP_elv.Text = IpPiont.Elv
                ' A row is hidden only when north and east both read as the all-zero text. A zero
                ' north with a non-zero east keeps the row visible.
                If lblTGT_N.Text = "00,00.000" Then
                    If lblTGT_E.Text = "000,00.000" Then
                        lblTGT_N.Visible = False
                        lblTGT_E.Visible = False
                    Else
                        lblTGT_N.Visible = True
                        lblTGT_E.Visible = True
                    End If
                End If
                If lblIP_N.Text = "00,00.000" Then
                    If lblIP_E.Text = "000,00.000" Then
                        lblIP_N.Visible = False
                        lblIP_E.Visible = False
                    Else
                        lblIP_N.Visible = True
                        lblIP_E.Visible = True
                    End If
                End If
                ' The IP and target flags are reset before ProgramFlow(False) runs with the new
                ' positions.
                blnIP = False
                blnTGT = False
                blnGettingCoords = False
                ProgramFlow(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks the active source button green and disabled and the other silver and enabled, then
    ''' reloads through Get_Coords so the shown positions match the source. Under "None" both
    ''' buttons stay selectable. Any other strDTC leaves the buttons as they are but still reloads.
    ''' </summary>
    Public Sub CampTE()

        Select Case strDTC
            Case Is = "Camp"
                btnCamp.Enabled = False
                btnCamp.BackColor = Color.Green
                btnTE.Enabled = True
                btnTE.BackColor = Color.Silver
            Case Is = "TE"
                btnCamp.Enabled = True
                btnCamp.BackColor = Color.Silver
                btnTE.Enabled = False
                btnTE.BackColor = Color.Green
            Case Is = "Both"
                ' "Both" follows blnCampTE, so the buttons show whichever table Get_Coords last
                ' read.
                If blnCampTE Then
                    btnCamp.Enabled = False
                    btnCamp.BackColor = Color.Green
                    btnTE.Enabled = True
                    btnTE.BackColor = Color.Silver
                Else
                    If blnCampTE Then
                    Else
                        btnTE.Enabled = False
                        btnTE.BackColor = Color.Green
                        btnCamp.Enabled = True
                        btnCamp.BackColor = Color.Silver
                    End If

                End If

            Case Is = "None"
                btnCamp.Enabled = True
                btnCamp.BackColor = Color.Silver
                btnTE.Enabled = True
                btnTE.BackColor = Color.Silver
        End Select
        Get_Coords()

    End Sub
#End Region
#Region "Calcs"
    ''' <summary>
    ''' Gives the angle from the begin point to the end point, measured from north toward east,
    ''' using the north delta Bx and the east delta By. The String arguments become numbers through
    ''' the subtraction. Any argument equal to the text "0.000000" returns 0 without computing.
    ''' </summary>
    Public Function Bearing(BeginN As String, BeginE As String, EndN As String, EndE As String) As Double
        If BeginN = "0.000000" Then
            Bearing = 0
        ElseIf BeginE = "0.000000" Then
            Bearing = 0
        ElseIf EndN = "0.000000" Then
            Bearing = 0
        ElseIf EndE = "0.000000" Then
            Bearing = 0
        Else
            Dim Bx As Double
            Dim By As Double
            Bx = EndN - BeginN
            By = EndE - BeginE
            Dim bsign As Boolean
            Dim esign As Boolean
            ' A delta of exactly zero counts as negative, which picks the quadrant: Bx 0 with By
            ' positive takes the 90 branch and yields 90 plus Atan(0).
            If Bx > 0 Then
                bsign = False
            Else
                bsign = True
            End If
            If By > 0 Then
                esign = False
            Else
                esign = True
            End If

            Dim sum As Double = Nothing
            Dim sum2 As Double


            ' Three quadrants scale Atan by C.RTD, add 90, 180 or 270, and scale back with C.DTR.
            ' For example, Bx -10 and By -10 take the 180 branch with Atan(1).
            If bsign = True Then
                If esign = True Then
                    sum = Atan(Abs(By) / Abs(Bx))
                    sum2 = sum * C.RTD
                    sum2 = 180 + sum2
                    sum = sum2 * C.DTR
                ElseIf esign = False Then
                    sum = Atan(Abs(Bx / By))
                    sum2 = sum * C.RTD
                    sum2 = 90 + sum2
                    sum = sum2 * C.DTR
                End If
            ElseIf bsign = False Then
                If esign = True Then
                    sum = Atan(Abs(Bx / By))
                    sum2 = sum * C.RTD
                    sum2 = 270 + sum2
                    sum = sum2 * C.DTR
                ElseIf esign = False Then
                    ' With both deltas positive, Atan(By/Bx) is returned with no offset; for
                    ' example, Bx 10 and By 10 give Atan(1).
                    sum = Atan(Abs(By / Bx))
                End If
            End If

            Bearing = sum
        End If

    End Function
    ''' <summary>
    ''' Straight-line length from the north and east differences. The Integer return rounds it:
    ''' deltas 3 and 4 give 5, and deltas 3 and 3 give 4 (from 4.24). Numeric arguments are
    ''' converted to the String parameters and back again by the subtraction.
    ''' </summary>
    Public Function Distance(BeginN As String, BeginE As String, EndN As String, EndE As String) As Integer
        Dim Vx As Double
        Vx = Abs(EndN - BeginN)
        Dim Vy As Double
        Vy = Abs(EndE - BeginE)

        Distance = Sqrt((Vx ^ 2) + (Vy ^ 2))
        Distance = CInt(Math.Round(Distance, 1))

    End Function
    ''' <summary>
    ''' Moves north by Dist along Brg by adding Cos(Brg) times Dist, so Brg is taken in radians. A
    ''' zero BeginN or BeginE returns the text "0.000000" converted to Double, and Dist 0 returns
    ''' BeginN unchanged. For example, BeginN 1000, Brg 0 and Dist 500 give 1500.
    ''' </summary>
    Public Function NewPos_N(BeginN As Double, BeginE As Double, Brg As Double, Dist As Integer) As Double
        If BeginN = 0 Then
            NewPos_N = "0.000000"
        ElseIf BeginE = 0 Then
            NewPos_N = "0.000000"
        ElseIf Dist = 0 Then
            NewPos_N = BeginN
        Else
            Dim pos As Double

            pos = Cos(Brg) * Dist
            NewPos_N = BeginN + pos

        End If
    End Function
    ''' <summary>
    ''' East counterpart of NewPos_N, using Sin and the same zero and Dist 0 rules. For example, Brg
    ''' Pi/2 with Dist 500 adds 500 to BeginE.
    ''' </summary>
    Public Function NewPos_E(BeginN As Double, BeginE As Double, Brg As Double, Dist As Integer) As Double

        If BeginN = 0 Then
            NewPos_E = "0.000000"
        ElseIf BeginE = 0 Then
            NewPos_E = "0.000000"
        ElseIf Dist = 0 Then
            NewPos_E = BeginE
        Else

            Dim pos As Double

            pos = Sin(Brg) * Dist
            NewPos_E = BeginE + pos

        End If

    End Function
#End Region
#Region "Map Drawing"

    ''' <summary>
    ''' Becoming visible reruns ProgramFlow(False); being hidden does nothing here.
    ''' </summary>
    Private Sub cntHADB_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ProgramFlow(False)
        End If
    End Sub

    ''' <summary>
    ''' Each repaint rebuilds the map through Draw(False), which returns early while pnlProfile is
    ''' hidden. The returned bitmap is ignored because Draw has already placed it in picSatView.
    ''' </summary>
    Private Sub cntHADB_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Draw(False)
    End Sub

    ''' <summary>
    ''' Builds the map bitmap centred on decOrig_TGT, sets it into picSatView and returns it. It
    ''' returns Nothing before fclsMain is loaded, or when pnlProfile is hidden and Force is False.
    ''' </summary>
    Public Overloads Function Draw(ByRef Force As Boolean) As Bitmap
        If fclsMain.blnLoaded = False Then
            Return Nothing
        End If
        If Not pnlProfile.Visible AndAlso Not Force Then
            Return Nothing
        End If

        Me.Cursor = Cursors.WaitCursor
        '**************** Step 1 Create Background Image ****************


        '*************** Get Zoom Parameters ***************************
        Dim WorldSize As Integer = picSatView.Width / 2

        ' intZoomFactor is the ground width the picture spans, and the north and west edges lie
        ' half that span from the target. For example, width 600 and zoom 60000 give pp 0.01,
        ' WorldSize 300, and edges 30000 from the target.
        Dim pp As Double = picSatView.Width / intZoomFactor 'Pixel per foot
        Dim TGTnorth As Double = decOrig_TGT.Y + (WorldSize / pp)
        Dim TGTwest As Double = decOrig_TGT.X - (WorldSize / pp)
        '***************************************************************
        Dim TGT_point As Point
        Dim VRP_point As Point
        Dim PUP_point As Point
        Dim OA1_point As Point
        Dim OA2_point As Point




        ' Storing positions in Point rounds them to whole numbers before scaling.
        TGT_point.X = decOrig_TGT.X
        TGT_point.Y = decOrig_TGT.Y

        VRP_point.X = dblVRP.X
        VRP_point.Y = dblVRP.Y
        PUP_point.X = dblPUP.X
        PUP_point.Y = dblPUP.Y
        OA1_point.X = dblOA1.X
        OA1_point.Y = dblOA1.Y
        OA2_point.X = dblOA2.X
        OA2_point.Y = dblOA2.Y



        'Calculate Screen Coordinates
        Dim TGTS As Point
        ' A zero target X leaves TGTS at (0,0).
        If TGT_point.X <> 0 Then
            TGTS = ScalePointToMap(TGTnorth, TGTwest, TGT_point.Y, TGT_point.X, pp)
        End If


        Dim VRPS As Point
        VRPS = ScalePointToMap(TGTnorth, TGTwest, VRP_point.Y, VRP_point.X, pp)

        Dim PUPS As Point
        PUPS = ScalePointToMap(TGTnorth, TGTwest, PUP_point.Y, PUP_point.X, pp)

        Dim OA1S As Point
        OA1S = ScalePointToMap(TGTnorth, TGTwest, OA1_point.Y, OA1_point.X, pp) 'OK

        Dim OA2S As Point
        OA2S = ScalePointToMap(TGTnorth, TGTwest, OA2_point.Y, OA2_point.X, pp) 'OK

        Dim rng10 As Integer = 10 * C.FT_TO_NM * pp
        Dim rng5 As Integer = 5 * C.FT_TO_NM * pp
        Dim rng2 As Integer = 2.5 * C.FT_TO_NM * pp

        '***************************************************************
        Dim Xlow, Ylow, Xhigh, Yhigh As Integer
        Dim ThreshRect As Rectangle

        ' The crop rectangle is measured in bitThrMap pixels. X runs from the west edge. Y is
        ' CampH minus the north edge, because image rows count down from the top. Width and height
        ' are the picture's ground span divided by FeetPerPixel: for example, 600 px at pp 0.01
        ' spans 60000, which at 100 per pixel is 600 source pixels. The rectangle must lie inside
        ' bitThrMap for Clone to succeed.
        Xlow = TGTwest / fclsMain.FeetPerPixel
        Ylow = (fclsMain.CampH - (TGTnorth)) / fclsMain.FeetPerPixel
        Xhigh = picSatView.Width / pp / fclsMain.FeetPerPixel
        Yhigh = picSatView.Height / pp / fclsMain.FeetPerPixel

        ThreshRect = New Rectangle(Xlow, Ylow, Xhigh, Yhigh)

        Dim oFormat As Drawing.Imaging.PixelFormat
        oFormat = fclsMain.bitThrMap.PixelFormat

        Dim B1 As Bitmap
        Dim B2 As Bitmap
        ' The crop is stretched to the picture size, then the intermediate copy is released.
        B1 = fclsMain.bitThrMap.Clone(ThreshRect, oFormat)
        B2 = New Bitmap(B1, picSatView.Width, picSatView.Height)
        B1.Dispose()

        Dim g As Graphics
        g = Graphics.FromImage(B2)


        '**************** Draw Url & Range to VP ************************
        Dim redPn As Pen = New Pen(Color.Red)
        Dim yellowPn As Pen = New Pen(Color.Yellow)
        Dim whitePn As Pen = New Pen(Color.White)
        redPn.DashStyle = Drawing2D.DashStyle.DashDot
        yellowPn.DashStyle = Drawing2D.DashStyle.DashDot
        whitePn.DashStyle = Drawing2D.DashStyle.Dot

        Dim intR As Integer

        intR = Distance(decOrig_IP.X, decOrig_IP.Y, decOrig_TGT.X, decOrig_TGT.Y) * C.FT_TO_NM

        Dim intY As Integer
        intY = Distance(decOrig_TGT.X, decOrig_TGT.Y, VRP_point.X, VRP_point.Y) * C.FT_TO_NM
        '***************************************************************************************
        Dim i As Integer = 1
        Dim sStart As New Point

        'Selects Color for STPTs
        Dim stptCOLOR As Color = Nothing
        ' Markers are black on the white map and white otherwise.
        If fclsMain.chbWhiteMap.CheckState = CheckState.Checked Then
            stptCOLOR = Color.Black
        Else
            stptCOLOR = Color.White
        End If

        Dim MarkerPenSTPT As New Pen(stptCOLOR, 1)

        'MAIN STPT
        Dim StpX As Integer
        Dim StpY As Integer
        Dim intWPMissionAction As Integer
        Dim intWPNextAction As Integer
        Dim intWPPrevAction As Integer
        ' Walks the steerpoints from index 1 and reads one entry ahead, so index 24 is read as the
        ' next action. The loop stops at the first entry with both coordinates zero. Labels are
        ' drawn one-based. blnIP is cleared first, so every draw marks the IP again.
        blnIP = False
        While i <> 24

            intWPPrevAction = intWPMissionAction
            Dim sEnd As New Point
            If blnCampTE Then
                StpX = fclsMain.tblCampSTPT(i).FalconX
                StpY = fclsMain.tblCampSTPT(i).FalconY
                intWPMissionAction = fclsMain.tblCampSTPT(i).Action
                intWPNextAction = fclsMain.tblCampSTPT(i + 1).Action
            Else
                StpX = fclsMain.tblMissionSTPT(i).FalconX
                StpY = fclsMain.tblMissionSTPT(i).FalconY
                intWPMissionAction = fclsMain.tblMissionSTPT(i).Action
                intWPNextAction = fclsMain.tblMissionSTPT(i + 1).Action
            End If
            If StpX = 0 And StpY = 0 Then
                Exit While
            End If
            sEnd = ScalePointToMap(TGTnorth, TGTwest, StpY, StpX, pp)

            ' The first drawn steerpoint gets a double square. After that, the first one whose
            ' next entry has action 14, 15, 17 or 18 gets a single square and sets blnIP, and the
            ' rest get circles.
            If 1 = i Then
                g.DrawRectangle(MarkerPenSTPT, sEnd.X - 8, sEnd.Y - 8, 16, 16)
                g.DrawRectangle(Pens.Blue, sEnd.X - 10, sEnd.Y - 10, 20, 20)
            ElseIf Not blnIP Then
                If intWPNextAction = 14 Or intWPNextAction = 15 Or intWPNextAction = 17 Or intWPNextAction = 18 Then
                    g.DrawRectangle(MarkerPenSTPT, sEnd.X - 8, sEnd.Y - 8, 16, 16)
                    blnIP = True
                Else
                    g.DrawEllipse(MarkerPenSTPT, sEnd.X - 8, sEnd.Y - 8, 16, 16)
                End If
            Else
                g.DrawEllipse(MarkerPenSTPT, sEnd.X - 8, sEnd.Y - 8, 16, 16)
            End If
            Dim f As Font
            f = New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 10, FontStyle.Regular)
            If fclsMain.chbWhiteMap.CheckState = CheckState.Checked Then
                ' Action 7 places the number below-left of the marker instead of below-right.
                If intWPMissionAction = 7 Then
                    g.DrawString(i + 1, f, Brushes.Black, sEnd.X - 10, sEnd.Y + 8)
                Else
                    g.DrawString(i + 1, f, Brushes.Black, sEnd.X + 5, sEnd.Y + 5)
                End If
            Else
                If intWPMissionAction = 7 Then
                    g.DrawString(i + 1, f, Brushes.White, sEnd.X - 10, sEnd.Y + 8)
                Else
                    g.DrawString(i + 1, f, Brushes.White, sEnd.X + 5, sEnd.Y + 5)
                End If

            End If

            ' A leg is drawn only when the previous screen point has both coordinates non-zero, so
            ' the first point starts no line. Legs between two consecutive action 7 points are
            ' skipped.
            If Not sStart.X = 0 And Not sStart.Y = 0 Then
                If Not (intWPMissionAction = 7 And intWPPrevAction = 7) Then
                    g.DrawLine(MarkerPenSTPT, sStart.X, sStart.Y, sEnd.X, sEnd.Y)
                End If
            End If
            sStart = sEnd
            i += 1
        End While

        '************** MARKPOINTS *****************************************


        Dim radius As Integer

        i = 0


        ' Markpoints 0 to 14 are visited, and entries with both coordinates zero are skipped.
        While i <> 15
            Dim StpX1 As Integer
            Dim StpY1 As Integer
            If blnCampTE Then
                StpX1 = fclsMain.tblCampPPT(i).FalconX
                StpY1 = fclsMain.tblCampPPT(i).FalconY
            Else
                StpX1 = fclsMain.tblMissionPPT(i).FalconX
                StpY1 = fclsMain.tblMissionPPT(i).FalconY
            End If

            If Not (StpX1 = 0 And StpY1 = 0) Then

                Dim pptEnd As New Point
                pptEnd = ScalePointToMap(TGTnorth, TGTwest, StpY1, StpX1, pp)

                Dim NewRad As Double
                If blnCampTE Then
                    NewRad = fclsMain.tblCampPPT(i).FalconRNG
                Else
                    NewRad = fclsMain.tblMissionPPT(i).FalconRNG
                End If
                ' FalconRNG is scaled by pp into a pixel radius, and the circle's box starts one
                ' radius up and left of the centre. For example, 5000 at pp 0.01 gives a 50 px
                ' radius and a 100 px box.
                radius = CInt(NewRad * pp)
                Dim BoxOrigin As Point = Nothing
                BoxOrigin.X = pptEnd.X - radius
                BoxOrigin.Y = pptEnd.Y - radius

                g.DrawRectangle(Pens.Red, pptEnd.X, pptEnd.Y, 1, 1)
                g.DrawRectangle(Pens.Black, pptEnd.X - 1, pptEnd.Y - 1, 2, 2)
                g.DrawEllipse(Pens.Red, BoxOrigin.X, BoxOrigin.Y, radius * 2, radius * 2)

                Dim fontSZ As Integer = 10
                Dim ptF As New Font("Arial", fontSZ, FontStyle.Regular)

                Dim sPpt As String
                Dim intOffs As Integer
                If blnCampTE Then
                    ' With blnShowPPTnr set, the label adds i + 56 after the code. The label is
                    ' shifted left by half its length times the font size, less 8 when the number
                    ' is shown. For example, a 3-character code gives 15, and "ABC / 56" gives 32.
                    If blnShowPPTnr Then
                        sPpt = fclsMain.tblCampPPT(i).Code & " / " & i + 56
                        intOffs = sPpt.Length / 2 * fontSZ - 8
                    Else
                        sPpt = fclsMain.tblCampPPT(i).Code
                        intOffs = sPpt.Length / 2 * fontSZ
                    End If
                Else
                    If blnShowPPTnr Then
                        sPpt = fclsMain.tblMissionPPT(i).Code & " / " & i + 56
                        intOffs = sPpt.Length / 2 * fontSZ - 8
                    Else
                        sPpt = fclsMain.tblMissionPPT(i).Code
                        intOffs = sPpt.Length / 2 * fontSZ
                    End If
                End If

                g.DrawString(sPpt, ptF, Brushes.Red, (pptEnd.X - intOffs), pptEnd.Y + 5)
            End If
            i += 1
        End While
        'ip route
        g.DrawLine(MarkerPenSTPT, VRPS.X, VRPS.Y, PUPS.X, PUPS.Y)
        ' Together with the VRP to PUP line, these legs join VRP, PUP, OA1, the target and OA2 in
        ' that order.
        g.DrawLine(MarkerPenSTPT, PUPS.X, PUPS.Y, OA1S.X, OA1S.Y)
        g.DrawLine(MarkerPenSTPT, OA1S.X, OA1S.Y, TGTS.X, TGTS.Y)
        g.DrawLine(MarkerPenSTPT, TGTS.X, TGTS.Y, OA2S.X, OA2S.Y)


        '********************************************************************
        '***************** DrawRectangle ************************************
        '********************************************************************

        g.DrawRectangle(Pens.LightBlue, WorldSize - 7, WorldSize - 7, 14, 14)
        ' These squares sit at (WorldSize, WorldSize), the same offset from the north and west
        ' edges that TGTnorth and TGTwest give the target.
        g.DrawRectangle(Pens.Red, WorldSize - 9, WorldSize - 9, 18, 18)

        g.DrawEllipse(Pens.DodgerBlue, VRPS.X - 10, VRPS.Y - 10, 20, 20)
        g.DrawEllipse(Pens.Magenta, PUPS.X - 10, PUPS.Y - 10, 20, 20)
        ' Each wedge's centre is about 15 pixels above its point. It sweeps 45 degrees around
        ' straight down, so the arc lands just below the point.
        g.DrawPie(Pens.Lime, OA1S.X - 22, OA1S.Y - 38, 45, 45, 67, 45)
        g.DrawPie(Pens.Lime, OA2S.X - 22, OA2S.Y - 38, 45, 45, 67, 45)

        '*****************************************************
        '*************** FINAL IMAGE STUFF *******************
        '*****************************************************

        ' The picture shown before is replaced and released; callers copy or dispose what Draw returns.
        Dim OldImage As Image = picSatView.Image
        picSatView.Image = B2
        If OldImage IsNot Nothing Then OldImage.Dispose()

        ' Only the Graphics is released; B2 stays in use as picSatView.Image.
        g.Dispose()
        Me.Cursor = Cursors.Arrow
        Return B2

    End Function

#End Region
End Class
