' Draws overlay layers onto a campaign map bitmap: airbase labels with radio and TACAN data, TACAN
' range circles, the routes of the other flights in a package, the current mission's steerpoints,
' and track and distance labels for each leg. Each routine takes a Bitmap, draws on it through a
' Graphics object, releases the pens, brushes and fonts it created, and returns the bitmap, so the
' routines can be chained. World positions in feet become pixels by dividing by FeetPerPixel, and
' the vertical axis is flipped by subtracting from CampH because bitmap Y grows downward. Text
' sizes and pen widths step down as MapZoom rises and are larger when blnLargeMap is set; the
' chosen size is stored in the shared FontSize field. blnMapBuilding reduces the route routines to
' minimal marks and suppresses the TACAN circles.
Option Strict Off
Option Explicit On

Imports System
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports BMSUtils
Imports Geographic.Geodesic
Imports dbwdp.Functions
Imports dbwdp.Constants
Imports dbwdp.Utils

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

    '****************************************************************************************
    '*********************************** Draw Map Functions *********************************
    '****************************************************************************************

    Private Function DrawMapAirstrips(Map As Bitmap) As Bitmap

        ' Draws a label block for each tblABCoords entry whose objType is 2, then, when
        ' blnThrFound is set, draws the matching objectives through DrawObjective. On a large map,
        ' MapZoom below 2 gives 28/14, below 3 gives 24/12 and otherwise 16/10; a normal map uses
        ' 14/8, 12/6 and 10/6. For example, MapZoom 2.5 on a large map yields a 24-point name with
        ' 12-point frequency and TACAN lines.
        Dim FontSizeSmall As Integer
        '*************************************************************************************
        '* Sets the Font size for a large map.
        '*

        If blnLargeMap = True Then
            '*********************************************************************************
            '*   bei Kartenmaßstäben bis 1:100.000 große Schrift
            '*

            If MapZoom < 2 Then
                FontSize = 28
                FontSizeSmall = 14
            Else
                If MapZoom < 3 Then
                    FontSize = 24
                    FontSizeSmall = 12
                Else
                    FontSize = 16
                    FontSizeSmall = 10
                End If
            End If
        Else
            '*********************************************************************************
            '*   bei Kartenmaßstäben größer 1:100.000 kleine Schrift
            '*

            If MapZoom < 2 Then
                FontSize = 14
                FontSizeSmall = 8
            Else
                If MapZoom < 3 Then
                    FontSize = 12
                    FontSizeSmall = 6
                Else
                    FontSize = 10
                    FontSizeSmall = 6
                End If
            End If
        End If

        ' F1 carries the frequency and TACAN lines in the small size; F2 carries the name, ICAO or
        ' IATA text.
        Dim F1 As System.Drawing.Font = New System.Drawing.Font(FF, FontSizeSmall, System.Drawing.FontStyle.Regular)
        Dim F2 As System.Drawing.Font = New System.Drawing.Font(FF, FontSize, System.Drawing.FontStyle.Regular)
        Dim F3 As System.Drawing.Font = New System.Drawing.Font(FF, FontSize, System.Drawing.FontStyle.Bold)

        Dim TextBaseColor1 As Color = Color.Lime        'ab Nato3.0
        Dim TextBaseColor2 As Color = Color.Lime        'ab Nato3.0
        ' The base colour depends on chbWhiteMap: lime on a white map, light yellow otherwise. It
        ' is only a fallback, because a cboTextColor choice below replaces it.
        If chbWhiteMap.Checked = True Then
            TextBaseColor1 = Color.Lime        'ab Nato3.0 ,  wie in Google Earth
            TextBaseColor2 = Color.Blue
        Else
            TextBaseColor1 = Color.LightYellow          'force müsste non-solid sein zu erkennen
            TextBaseColor2 = Color.Blue
        End If
        Dim TextBaseBrush1 As New SolidBrush(TextBaseColor1)
        Dim TextBaseBrush2 As New SolidBrush(TextBaseColor2)
        Dim g As Graphics = Graphics.FromImage(Map)

		' A text colour of White, Black or ONC replaces the brush colour; any other entry keeps
		' the base colour chosen above.
		If cboTextColor.Text = "White" Then
			TextBaseBrush1.Color = Color.White
		ElseIf cboTextColor.Text = "Black" Then
			TextBaseBrush1.Color = Color.Black
		ElseIf cboTextColor.Text = "ONC" Then
			TextBaseBrush1.Color = Color.FromArgb(255, 77, 54, 126)
		End If


		'*********************************************************************************
		'* Draw airfields with frequencies and TACAN channels
		'*

		Dim X, Y As Integer
		Dim Text As String
		Dim XY As String
		Dim Freq As String
		Dim Tacan As String
		Dim ObjX As Integer
		Dim ObjY As Integer
		Dim Counter As Integer
		Dim CampaignID As Integer
		Dim AirportID As Integer
		Dim ILS As Integer
		' Each airbase finds its ILS record in two steps. The entry ID goes through GetAirportRow
		' to AirportTable, and that row's campId is then searched linearly in arrStatIls. ILS
		' stays -1 when either step finds nothing.
		For Counter = 0 To tblABCoords.Length - 1
			If tblABCoords(Counter).objType = 2 Then
				ILS = -1
				CampaignID = tblABCoords(Counter).ID
				AirportID = GetAirportRow(CampaignID)
				' GetAirportRow returns 0 when no row matches, so only rows 1 to the last are
				' accepted. Otherwise CampaignID becomes -1 before the ILS search.
				If AirportID > 0 And AirportID < AirportTable.Length Then  'airfield table is loaded
					CampaignID = AirportTable(AirportID).campId        'airfield campaign-ID
				Else
					CampaignID = -1
				End If
				' The first match ends the search, so if campIds repeat, the lowest index is used.
				For jj As Integer = 0 To arrStatIls.Length - 1
					If CampaignID = arrStatIls(jj).CampId Then
						ILS = jj    'airfield ils found
						Exit For
					End If
				Next


				Text = tblABCoords(Counter).FalconX
				XY = tblABCoords(Counter).FalconY
				'frqs
				If ILS <> -1 Then
					If MinorPart > 34 Then
						Freq = "APP " & arrStatIls(ILS).ApproachUHF / 1000
					Else
						If arrStatIls(ILS).UHF = 0 Then
							If arrStatIls(ILS).VHF = 0 Then
								Freq = ""
							Else
								Freq = "TWR " & arrStatIls(ILS).VHF / 1000
							End If
						Else
							Freq = "TWR " & arrStatIls(ILS).UHF / 1000
						End If
					End If
					' The channel and band text is shown only when the record's TACAN range is
					' positive.
					If arrStatIls(ILS).TCN_Range > 0 Then
						Tacan = arrStatIls(ILS).TCN_Channel & " " & arrStatIls(ILS).TCN_Band
					Else
						Tacan = ""
					End If
				Else
					' Without an ILS record, the strings of the tblABCoords entry are used, with
					' "0.000" meaning no frequency and UHF taking priority over VHF. The "T "
					' prefix is added even when neither exists, so such a line reads just "T ".
					If tblABCoords(Counter).UHF = "0.000" Then
						If tblABCoords(Counter).VHF = "0.000" Then
							Freq = ""
						Else
							Freq = tblABCoords(Counter).VHF
						End If
					Else
						Freq = tblABCoords(Counter).UHF
					End If
					Freq = "T " & Freq
					Tacan = tblABCoords(Counter).TCN
				End If
				' Text and XY hold the feet coordinates as strings; CDbl parses them before
				' scaling. Example: FalconY 400000 with CampH 1000000 and FeetPerPixel 100 gives Y
				' = 6000. Assigning a Double to an Integer rounds to the nearest value.
				X = CDbl(Text) / FeetPerPixel
				Y = (CampH - CDbl(XY)) / FeetPerPixel
				' The marker is a 3×3 black square with a one-pixel centre in the text colour. It
				' is drawn in debug mode and again whenever blnThrFound is false, at the same
				' spot.
				If blnDebug Then
					g.FillRectangle(Brushes.Black, X - 1, Y - 1, 3, 3)
					g.FillRectangle(TextBaseBrush1, X, Y, 1, 1)
				End If
				If blnThrFound = False Then
					g.FillRectangle(Brushes.Black, X - 1, Y - 1, 3, 3)
					g.FillRectangle(TextBaseBrush1, X, Y, 1, 1)
				End If
				' Name, frequency and TACAN lines stack downward from the point. With FontSize 24
				' and FontSizeSmall 12, the name starts at Y+2, the frequency at Y+42 and the
				' TACAN text at Y+58, the last two indented by 8 pixels.
				If blnName = True Then
					g.DrawString(tblABCoords(Counter).Name, F2, TextBaseBrush1, X + 2, Y + 2)
					g.DrawString(Freq, F1, TextBaseBrush1, X + 8, Y + FontSize + FontSizeSmall + 6)
					g.DrawString(Tacan, F1, TextBaseBrush1, X + 8, Y + FontSize + FontSizeSmall * 2 + 10)
				End If
				' ICAO and IATA codes use the same offset as the name, so enabling more than one
				' of these options prints the texts over each other.
				If blnICAO = True Then
					g.DrawString(tblABCoords(Counter).ICAO, F2, TextBaseBrush1, X + 2, Y + 2)
				End If
				If blnIATA = True Then
					g.DrawString(tblABCoords(Counter).IATA, F2, TextBaseBrush1, X + 2, Y + 2)
				End If
			End If
		Next

		' The Graphics object and drawing tools are released before the objective pass. That pass
		' goes through DrawObjective and reassigns Map with its result.
		g.Dispose()
		F1.Dispose()
		F2.Dispose()
		F3.Dispose()
		TextBaseBrush1.Dispose()
		TextBaseBrush2.Dispose()

		Dim ObjectiveTypeId As Integer
		If blnThrFound = True Then
			Dim i As Integer
			For i = 0 To ObjectiveTable.Length - 1
				If IsNothing(ObjectiveTable(i)) = False Then
					' Subtracting &H64 from entityType gives the index into classTableEntries.
					' Only objectives whose first three classInfo_ entries are 3, 4 and 2 are
					' drawn, and empty ObjectiveTable slots are skipped.
					ObjectiveTypeId = ObjectiveTable(i).entityType - &H64   'objekttyp
					Dim domain = classTableEntries(ObjectiveTypeId).vuClassData.classInfo_(0)
					Dim vuclass As Integer = classTableEntries(ObjectiveTypeId).vuClassData.classInfo_(1)
					Dim ftype As Integer = classTableEntries(ObjectiveTypeId).vuClassData.classInfo_(2)
					If domain = 3 AndAlso vuclass = 4 AndAlso ftype = 2 Then
						Map = DrawObjective(Map, i, False)
					End If
				End If
			Next
		End If

		Return Map
    End Function
    ''' <summary>
    ''' Draws the objective symbol for each navaid that has grid coordinates. Unless a map is being
    ''' built, it also draws an outline of the navaid's TACAN range, filled for the navaid at index
    ''' TcnMouseCont. Pen width steps 4, 3, 2 as MapZoom passes 2 and 3 on both map sizes; only
    ''' FontSize differs between them.
    ''' </summary>
    Private Function DrawMapVortac(Map As Bitmap) As Bitmap
        '*************************************************************************************
        '* Creates the TACANs Bitmap for the Main Map
        '*

        Dim TcnCampId As Integer

        Dim Counter As Integer
        Dim X, Y As Integer
        Dim Radius As Integer
        Dim Obj As Integer = 0

        ' The fill alpha comes from trbFill, so that control sets the transparency of the
        ' highlighted range disk. Color.FromArgb requires the value to be within 0 to 255.
        Dim TcnColorMax As Color = Color.FromArgb(trbFill.Value, 0, 0, 255)
        Dim TcnCircleMax As Color = Color.FromArgb(77, 54, 126)
        Dim TcnCircleMin As Color = Color.Black
        Dim TcnSolidBrush As New SolidBrush(TcnColorMax)
        Dim TcnColorPen As New Pen(TcnCircleMax, 1)

		If blnLargeMap Then
			If (MapZoom < 2.0) Then
				FontSize = 28
				TcnColorPen.Width = 4
			ElseIf (MapZoom < 3.0) Then
				FontSize = 24
				TcnColorPen.Width = 3
			Else
				FontSize = 20
				TcnColorPen.Width = 2
			End If
		Else
			If (MapZoom < 2.0) Then
				FontSize = 14
				TcnColorPen.Width = 4
			ElseIf (MapZoom < 3.0) Then
				FontSize = 12
				TcnColorPen.Width = 3
			Else
				FontSize = 10
				TcnColorPen.Width = 2
			End If
		End If

        For Counter = 0 To tblNavaids.Length - 1
            ' Both grid values must be non-zero. And evaluates both sides, and a navaid with
            ' either coordinate at 0 is skipped.
            If tblNavaids(Counter).TcnGridX <> 0 And tblNavaids(Counter).TcnGridY <> 0 Then
                ' The navaid's campaign ID is turned into an objective number for DrawObjective,
                ' which returns the bitmap it drew on. This pass runs before the Graphics object
                ' below is created on that bitmap.
                TcnCampId = GetObjNrFromCampId(tblNavaids(Counter).TcnCampId)
                Map = DrawObjective(Map, TcnCampId, False)
            End If
        Next

        Dim g As Graphics = Graphics.FromImage(Map)

        For Counter = 0 To tblNavaids.Length - 1
            If tblNavaids(Counter).TcnGridX <> 0 And tblNavaids(Counter).TcnGridY <> 0 Then
                ' Grid positions are in kilometres and the range in nautical miles; both are
                ' converted to feet with the P constants, then to pixels.
                X = tblNavaids(Counter).TcnGridX * P.KM_TO_FT
                Y = tblNavaids(Counter).TcnGridY * P.KM_TO_FT
                Dim RangeFt As Double = tblNavaids(Counter).TcnRange * P.NM_TO_FT

                X = X / FeetPerPixel
                Y = (CampH - Y) / FeetPerPixel
                ' The circle fills the square of side 2×Radius centred on the navaid. Example:
                ' RangeFt 300000 at FeetPerPixel 500 gives Radius 600, so a navaid at pixel (2000,
                ' 1500) gets a rectangle starting at (1400, 900) and 1200 pixels wide.
                Radius = RangeFt / FeetPerPixel
                If blnMapBuilding = False Then      'keine tcn soll/ kann bei landscape gezeichnet werden, darum überspringen
                    If chbTcnMaxRange.Checked = True Then
                        Dim pt1 As New Point(X - Radius, Y - Radius)
                        Dim r As New Rectangle(pt1.X, pt1.Y, Radius * 2, Radius * 2)
                        ' Only the navaid whose loop index equals TcnMouseCont gets the
                        ' translucent fill; every circle drawn gets the outline.
                        If Counter = TcnMouseCont Then g.FillEllipse(TcnSolidBrush, r)
                        g.DrawEllipse(TcnColorPen, r)
                    End If
                End If
            End If
        Next

		g.Dispose()
		TcnSolidBrush.Dispose()
		TcnColorPen.Dispose()
		Return Map

	End Function
    ''' <summary>
    ''' Draws, in black, the routes of the other flights in the selected flight's package, skipping
    ''' the selected flight itself. Any of the first five elements whose chbElm box is cleared is
    ''' also skipped; elements beyond the fifth have no box check. The map is returned untouched
    ''' when FlightTable is Nothing or the package is not found.
    ''' </summary>
    Private Function DrawMapStptPackage(Map As Bitmap) As Bitmap

		Dim X, Y As Integer
		Dim ATakeoff, ALanding As Integer
		Dim PrevX, PrevY As Integer
		Dim PrevTilNext As Integer

		If IsNothing(FlightTable) Then Return Map

		Dim g As Graphics = Graphics.FromImage(Map)

		'*********************************************************************************
		'* Set up colors and pens
		'*

		Dim WayBaseColor1 As Color = Color.Black
		Dim WayBaseColor2 As Color = Color.Magenta
		If chbWhiteMap.Checked = True Then
			WayBaseColor1 = Color.Black
		Else
			WayBaseColor1 = Color.Black
		End If

		Dim WayBaseBrush1 As New SolidBrush(WayBaseColor1)
		Dim WayBaseBrush2 As New SolidBrush(WayBaseColor2)

		Dim WayBasePen1 = New Pen(WayBaseColor1, 2)
		Dim WayBasePen2 = New Pen(WayBaseColor1, 2)

		' Six equal entries give a 6-on, 6-off dash for the dashed leg style.
		Dim DashValues As Single() = {6, 6, 6, 6, 6, 6}
		WayBasePen2.DashPattern = DashValues

		' On a large map the pen width steps 4, 3, 2, 1, 1 at MapZoom thresholds 1.5, 2.5, 3.5 and
		' 4. On a normal map it steps 3, 2, 1 at thresholds 2 and 3. The dashed pen then copies
		' the width.
		If blnLargeMap = True Then
			If (MapZoom < 1.5) Then
				FontSize = 28
				WayBasePen1.Width = 4
			ElseIf (MapZoom < 2.5) Then
				FontSize = 28
				WayBasePen1.Width = 3
			ElseIf (MapZoom < 3.5) Then
				FontSize = 24
				WayBasePen1.Width = 2
			ElseIf (MapZoom < 4) Then
				FontSize = 24
				WayBasePen1.Width = 1
			Else
				FontSize = 20
				WayBasePen1.Width = 1
			End If
		Else
			If (MapZoom < 2.0) Then
				FontSize = 14
				WayBasePen1.Width = 3
			ElseIf (MapZoom < 3.0) Then
				FontSize = 12
				WayBasePen1.Width = 2
			Else
				FontSize = 10
				WayBasePen1.Width = 1
			End If
		End If
		WayBasePen2.Width = WayBasePen1.Width
		Dim WayBaseFont1 As System.Drawing.Font = New System.Drawing.Font(FF, FontSize, System.Drawing.FontStyle.Regular)
		Dim WayBaseFont2 As System.Drawing.Font = New System.Drawing.Font(FF, FontSize, System.Drawing.FontStyle.Bold)

		'*********************************************************************************
		'* Draw Steerpoints for current Package
		'*

		Dim Text As String
		Dim i, j, Counter As Integer
		Dim FlightNr As Integer
		Dim Action As Integer
		Dim ActionNext As Integer
		Dim ActionPrev As Integer
		Dim Magnitude As Integer
		Dim TotalFaktor As Integer
		' The flag is declared once per call, not per flight. After the first square has been
		' drawn in any flight, later flights in the package get triangles at their target-range
		' waypoints instead.
		Dim ActionSymbolDrawn As Boolean = False

		' GetPackageNr returns -1 for an unknown package; that path releases the objects created
		' so far and returns early.
		Counter = GetPackageNr(FlightTable(SelFlightNr).package)

		If Counter = -1 Then
			DisposeDrawingObjects(g, WayBaseBrush1, WayBaseBrush2, WayBasePen1, WayBasePen2, WayBaseFont1, WayBaseFont2)
			Return Map
		End If

		With PackageTable(Counter)
			For i = 0 To .element.Length - 1
				FlightNr = GetFlightNr(.element(i))
				If FlightNr <> SelFlightNr Then 'Only draw flightpath of unselected flights here

					If chbElm1.Checked = False And i = 0 Then Continue For
					If chbElm2.Checked = False And i = 1 Then Continue For
					If chbElm3.Checked = False And i = 2 Then Continue For
					If chbElm4.Checked = False And i = 3 Then Continue For
					If chbElm5.Checked = False And i = 4 Then Continue For

					For j = 0 To FlightTable(FlightNr).waypoints.Length - 1

						' PrevX and PrevY take the previous pixel position before X and Y are
						' overwritten. A waypoint at grid 0,0 is skipped with X and Y left at 0,
						' so the next waypoint sees PrevX 0 and draws no connecting leg.
						PrevX = X
						PrevY = Y
						X = FlightTable(FlightNr).waypoints(j).GridX * P.KM_TO_FT
						Y = FlightTable(FlightNr).waypoints(j).GridY * P.KM_TO_FT
						Action = FlightTable(FlightNr).waypoints(j).Action
						' The last waypoint gets ActionNext -1, so the lookahead never reads past
						' the array.
						If j <> FlightTable(FlightNr).waypoints.Length - 1 Then
							ActionNext = FlightTable(FlightNr).waypoints(j + 1).Action
						Else
							ActionNext = -1
						End If
						If j > 0 Then
							ActionPrev = FlightTable(FlightNr).waypoints(j - 1).Action
						End If

						If X = 0 And Y = 0 Then Continue For   'Not drawing Waypoints at 0,0 which should be null island anyway
						X /= FeetPerPixel
						Y = (CampH - Y) / FeetPerPixel

						' While blnMapBuilding is set, each waypoint is only a one-pixel mark,
						' numbered in magenta when numbers are on, and no legs are drawn.
						If blnMapBuilding Then
							g.FillRectangle(WayBaseBrush1, X - 1, Y - 1, 1, 1)

							If blnSTPTnr = True Then
								g.DrawString(j + 1, WayBaseFont1, WayBaseBrush2, X, Y - WayBaseFont1.Height - 2)
							End If
						Else
							' The first waypoint gets a double square: 8 pixels in the route
							' colour inside a 10-pixel blue one.
							If j = 0 Then
								g.DrawRectangle(WayBasePen1, X - 4, Y - 4, 8, 8)
								g.DrawRectangle(Pens.Blue, X - 5, Y - 5, 10, 10)

								If blnSTPTnr = True Then
									g.DrawString(j + 1, WayBaseFont1, WayBaseBrush1, X, Y - WayBaseFont1.Height - 2)
								End If
							Else
								' Until the flag is set, the waypoint before the first one whose
								' action lies in 9 to 25 gets a square. After that, waypoints
								' whose own action is in that range get a triangle, and all others
								' get a circle.
								If ActionSymbolDrawn = False Then
									If ActionNext = 9 Or ActionNext = 10 Or ActionNext = 11 Or ActionNext = 12 Or ActionNext = 13 Or ActionNext = 14 Or ActionNext = 15 Or ActionNext = 16 Or ActionNext = 17 Or ActionNext = 18 Or ActionNext = 19 Or ActionNext = 20 Or ActionNext = 21 Or ActionNext = 22 Or ActionNext = 23 Or ActionNext = 24 Or ActionNext = 25 Then
										g.DrawRectangle(WayBasePen1, X - 5, Y - 5, 8, 8)

										If blnSTPTnr = True Then
											g.DrawString(j + 1, WayBaseFont1, WayBaseBrush1, X, Y - WayBaseFont1.Height - 2)
										End If
										ActionSymbolDrawn = True
									Else
										g.DrawEllipse(WayBasePen1, X - 4, Y - 4, 8, 8)                      'symbol

										If blnSTPTnr = True Then
											g.DrawString(j + 1, WayBaseFont1, WayBaseBrush1, X, Y - WayBaseFont1.Height - 2)
										End If
									End If
								Else
									If Action = 9 Or Action = 10 Or Action = 11 Or Action = 12 Or Action = 13 Or Action = 14 Or Action = 15 Or Action = 16 Or Action = 17 Or Action = 18 Or Action = 19 Or Action = 20 Or Action = 21 Or Action = 22 Or Action = 23 Or Action = 24 Or Action = 25 Then
										TotalFaktor = 6

										' Each triangle has its apex one pixel above the top and
										' its base corners at X±size, Y+size. With X=100, Y=100
										' and size 6, the lines run (100,93)-(106,106),
										' (94,106)-(106,106) and (100,94)-(94,106). The blue copy
										' uses size 8 around it.
										g.DrawLine(WayBasePen1, X, Y - TotalFaktor - 1, X + TotalFaktor, Y + TotalFaktor)
										g.DrawLine(WayBasePen1, X - TotalFaktor, Y + TotalFaktor, X + TotalFaktor, Y + TotalFaktor)
										g.DrawLine(WayBasePen1, X, Y - TotalFaktor, X - TotalFaktor, Y + TotalFaktor)

										TotalFaktor = 8

										g.DrawLine(Pens.Blue, X, Y - TotalFaktor - 1, X + TotalFaktor, Y + TotalFaktor)
										g.DrawLine(Pens.Blue, X - TotalFaktor, Y + TotalFaktor, X + TotalFaktor, Y + TotalFaktor)
										g.DrawLine(Pens.Blue, X, Y - TotalFaktor, X - TotalFaktor, Y + TotalFaktor)
									Else
										g.DrawEllipse(WayBasePen1, X - 4, Y - 4, 8, 8)                      'symbol
									End If

									If blnSTPTnr = True Then
										g.DrawString(j + 1, WayBaseFont1, WayBaseBrush1, X, Y - WayBaseFont1.Height - 2)
									End If
								End If

								' A leg between two waypoints with action 7 is dashed, a leg
								' between actions 4 and 7 in either order is left out, and any
								' other leg is solid. A 0 in any of the four coordinates
								' suppresses the leg.
								If X <> 0 And Y <> 0 Then
									If PrevX <> 0 And PrevY <> 0 Then
										If Action = 7 And ActionPrev = 7 Then                        'destHold Stpt and Prev Stpt?
											g.DrawLine(WayBasePen2, PrevX, PrevY, X, Y)              'line dashed STPT
										ElseIf Action = 4 And ActionPrev = 7 Then
											'nothing to do
										ElseIf Action = 7 And ActionPrev = 4 Then
											'nothing to do
										Else
											g.DrawLine(WayBasePen1, PrevX, PrevY, X, Y)              'line
										End If
									End If
								End If
							End If
						End If
					Next
				End If
			Next
		End With
		' The normal exit passes the same set of objects to DisposeDrawingObjects as the
		' early-exit path.
		DisposeDrawingObjects(g, WayBaseBrush1, WayBaseBrush2, WayBasePen1, WayBasePen2, WayBaseFont1, WayBaseFont2)
		Return Map
	End Function
    ''' <summary>
    ''' Draws steerpoints 0 to 23 of the current mission. They come from tblCampSTPT when
    ''' cntDTC.blnCamp_TE is set and from tblMissionSTPT otherwise, and their FalconX and FalconY
    ''' are already in feet. Symbols, leg styles and map-building marks match the package routine,
    ''' but the colour follows chbWhiteMap and pens are one step thicker on a large map.
    ''' </summary>
    Private Function DrawMapStpt(Map As Bitmap) As Bitmap

        Dim X, Y As Integer
        Dim ATakeoff, ALanding As Integer
        Dim PrevX, PrevY, PrevTilNext As Integer

        Dim g As Graphics = Graphics.FromImage(Map)

        '*********************************************************************************
        '* Set up colors and pens
        '*

        Dim WayBaseColor1 As Color = Color.White
        Dim WayBaseColor2 As Color = Color.Magenta
        ' The route is black on a white map and white otherwise, so it contrasts with the
        ' background.
        If chbWhiteMap.Checked = True Then
            WayBaseColor1 = Color.Black
        Else
            WayBaseColor1 = Color.White
        End If

        Dim WayBaseBrush1 As New SolidBrush(WayBaseColor1)
        Dim WayBaseBrush2 As New SolidBrush(WayBaseColor2)

        Dim WayBasePen1 = New Pen(WayBaseColor1, 2)
        Dim WayBasePen2 = New Pen(WayBaseColor1, 2)

        Dim DashValues As Single() = {6, 6, 6, 6, 6, 6}
        WayBasePen2.DashPattern = DashValues

        If blnLargeMap = True Then
            If (MapZoom < 1.5) Then
                FontSize = 28
                WayBasePen1.Width = 5
            ElseIf (MapZoom < 2.5) Then
                FontSize = 28
                WayBasePen1.Width = 4
            ElseIf (MapZoom < 3.5) Then
                FontSize = 24
                WayBasePen1.Width = 3
            ElseIf (MapZoom < 4) Then
                FontSize = 24
                WayBasePen1.Width = 2
            Else
                FontSize = 20
                WayBasePen1.Width = 1
            End If
        Else
            If (MapZoom < 2.0) Then
                FontSize = 14
                WayBasePen1.Width = 3
            ElseIf (MapZoom < 3.0) Then
                FontSize = 12
                WayBasePen1.Width = 2
            Else
                FontSize = 10
                WayBasePen1.Width = 1
            End If
        End If
        WayBasePen2.Width = WayBasePen1.Width
        Dim WayBaseFont1 As System.Drawing.Font = New System.Drawing.Font(FF, FontSize, System.Drawing.FontStyle.Regular)
        Dim WayBaseFont2 As System.Drawing.Font = New System.Drawing.Font(FF, FontSize, System.Drawing.FontStyle.Bold)

        '*********************************************************************************
        '* Draw Steerpoints for current Mission
        '*

        Dim i As Integer
        Dim Action As Integer
        Dim ActionNext As Integer
        Dim ActionPrev As Integer
        Dim HalfWayX As Integer
        Dim HalfWayY As Integer

        Dim ActionSymbolDrawn As Boolean = False

        ' In this loop HalfWayX holds the previous steerpoint's Track and HalfWayY the current
        ' one's. Both are used only to place the number label.
        For i = 0 To 23
            PrevX = X
            PrevY = Y
            If Me.cntDTC.blnCamp_TE = True Then
                X = tblCampSTPT(i).FalconX
                Y = tblCampSTPT(i).FalconY
                If i = 0 Then
                    HalfWayX = 0
                    HalfWayY = tblCampSTPT(i).Track
                Else
                    HalfWayX = tblCampSTPT(i - 1).Track
                    HalfWayY = tblCampSTPT(i).Track
                End If
                Action = tblCampSTPT(i).Action
                If i <> 24 Then
                    ActionNext = tblCampSTPT(i + 1).Action
                Else
                    ActionNext = -1
                End If
            Else
                X = tblMissionSTPT(i).FalconX
                Y = tblMissionSTPT(i).FalconY
                If i = 0 Then
                    HalfWayX = 0
                    HalfWayY = tblMissionSTPT(i).Track
                Else
                    HalfWayX = tblMissionSTPT(i - 1).Track
                    HalfWayY = tblMissionSTPT(i).Track
                End If
                Action = tblMissionSTPT(i).Action
                If i <> 24 Then
                    ActionNext = tblMissionSTPT(i + 1).Action
                Else
                    ActionNext = -1
                End If
            End If

            ' ActionPrev is not updated at i = 0, so it keeps its initial 0 there.
            If i > 0 Then
                If Me.cntDTC.blnCamp_TE = True Then
                    ActionPrev = tblCampSTPT(i - 1).Action
                Else
                    ActionPrev = tblMissionSTPT(i - 1).Action
                End If
            End If

            If X = 0 And Y = 0 Then Continue For   'Not drawing Waypoints at 0,0 which should be null island anyway
            X /= FeetPerPixel
            Y = (CampH - Y) / FeetPerPixel

            '*********************************************************************************
            '* during Landscape building only landmark at this waypoint coordinate
            '*

            If blnMapBuilding = True Then
                g.FillRectangle(WayBaseBrush1, X - 1, Y - 1, 1, 1)
            Else
                '*****************************************************************************
                '* Draw Symbol at the first waypoint coordinate
                '*

                If i = 0 Then
                    'TAKEOFF
                    g.DrawRectangle(WayBasePen1, X - 4, Y - 4, 8, 8)
                    ' The first steerpoint gets only the double square. It gets no number or leg,
                    ' because both are drawn solely in the branch for later steerpoints.
                    g.DrawRectangle(Pens.Blue, X - 5, Y - 5, 10, 10)
                Else
                    '*************************************************************************
                    '* Draw following waypoints with Symbols concerning waypoint action
                    '*

                    If ActionSymbolDrawn = False Then
                        If ActionNext = 9 Or ActionNext = 10 Or ActionNext = 11 Or ActionNext = 12 Or ActionNext = 13 Or ActionNext = 14 Or ActionNext = 15 Or ActionNext = 16 Or ActionNext = 17 Or ActionNext = 18 Or ActionNext = 19 Or ActionNext = 20 Or ActionNext = 21 Or ActionNext = 22 Or ActionNext = 23 Or ActionNext = 24 Or ActionNext = 25 Then
                            g.DrawRectangle(WayBasePen1, X - 5, Y - 5, 8, 8)                                        'TGT
                            ActionSymbolDrawn = True
                        Else
                            g.DrawEllipse(WayBasePen1, X - 4, Y - 4, 8, 8)                      'symbol
                        End If
                    Else
                        If Action = 9 Or Action = 10 Or Action = 11 Or Action = 12 Or Action = 13 Or Action = 14 Or Action = 15 Or Action = 16 Or Action = 17 Or Action = 18 Or Action = 19 Or Action = 20 Or Action = 21 Or Action = 22 Or Action = 23 Or Action = 24 Or Action = 25 Then
                            Dim totalFaktor As Integer = 6

                            g.DrawLine(WayBasePen1, X, Y - totalFaktor - 1, X + totalFaktor, Y + totalFaktor)
                            g.DrawLine(WayBasePen1, X - totalFaktor, Y + totalFaktor, X + totalFaktor, Y + totalFaktor)
                            g.DrawLine(WayBasePen1, X, Y - totalFaktor, X - totalFaktor, Y + totalFaktor)

                            totalFaktor = 8

                            g.DrawLine(Pens.Blue, X, Y - totalFaktor - 1, X + totalFaktor, Y + totalFaktor)
                            g.DrawLine(Pens.Blue, X - totalFaktor, Y + totalFaktor, X + totalFaktor, Y + totalFaktor)
                            g.DrawLine(Pens.Blue, X, Y - totalFaktor, X - totalFaktor, Y + totalFaktor)
                        Else
                            g.DrawEllipse(WayBasePen1, X - 4, Y - 4, 8, 8)                      'symbol
                        End If
                    End If

                    '*************************************************************************
                    '* Draw Waypoint number at the waypoint coordinate
                    '*

                    If blnSTPTnr = True Then
                        ' The number shifts left when the previous track is at least 190 and below
                        ' 250, or the current track is at least 10 and below 60; And binds tighter
                        ' than Or. Example: previous track 200 moves label 3 left by one font
                        ' size, while label 12 moves by 1.5 font sizes because i above 8 means two
                        ' digits.
                        If HalfWayX >= 190 And HalfWayX < 250 Or HalfWayY >= 10 And HalfWayY < 60 Then
                            If i <= 8 Then
                                g.DrawString(i + 1, WayBaseFont1, WayBaseBrush1, X - WayBaseFont1.Size, Y - WayBaseFont1.Height - 2)
                            Else
                                g.DrawString(i + 1, WayBaseFont1, WayBaseBrush1, X - 1.5F * WayBaseFont1.Size, Y - WayBaseFont1.Height - 2)
                            End If
                        Else
                            g.DrawString(i + 1, WayBaseFont1, WayBaseBrush1, X, Y - WayBaseFont1.Height - 2)
                        End If
                    End If

                    If X <> 0 And Y <> 0 Then
                        If PrevX <> 0 And PrevY <> 0 Then
                            If Action = 7 And ActionPrev = 7 Then                        'destHold Stpt and Prev Stpt?
                                g.DrawLine(WayBasePen2, PrevX, PrevY, X, Y)              'line dashed STPT
                            ElseIf Action = 4 And ActionPrev = 7 Then
                                'nothing to do
                            ElseIf Action = 7 And ActionPrev = 4 Then
                                'nothing to do
                            Else
                                g.DrawLine(WayBasePen1, PrevX, PrevY, X, Y)              'line
                            End If
                        End If
                    End If
                End If
            End If
        Next

        DisposeDrawingObjects(g, WayBaseBrush1, WayBaseBrush2, WayBasePen1, WayBasePen2, WayBaseFont1, WayBaseFont2)
        Return Map

    End Function
    ''' <summary>
    ''' Writes track and distance beside each leg for steerpoints 0 to 24, using the same table
    ''' choice as DrawMapStpt. The text uses a fixed small font of 10 or 8 points. The offsets,
    ''' however, use the shared FontSize field, which this routine does not set, so they depend on
    ''' the value left by an earlier draw routine.
    ''' </summary>
    Private Function DrawMapTrkDist(Map As Bitmap) As Bitmap

        Dim g As Graphics = Graphics.FromImage(Map)
        Dim FontSizeSmall As Integer
        If blnLargeMap = True Then
            FontSizeSmall = 10
        Else
            FontSizeSmall = 8
        End If
        Dim StptFont As System.Drawing.Font = New System.Drawing.Font(FF, FontSizeSmall, System.Drawing.FontStyle.Regular)

        Dim BaseColor As Color = Color.White
        If chbWhiteMap.Checked = True Then
            BaseColor = Color.Black
        Else
            BaseColor = Color.White
        End If
        Dim BaseBrush As New SolidBrush(BaseColor)

        Dim i, Track As Integer
        Dim Act1, Act2 As Integer
        Dim Distance As Single
		Dim X, Y As Double
		Dim Text As String

		'--------------------------------------------------------
		' Zeichnen der Track und Distance Texte an die 
		' Wegpunkte
		'--------------------------------------------------------
		For i = 0 To 24
			If Me.cntDTC.blnCamp_TE = True Then
				Track = Math.Round(tblCampSTPT(i).Track, 0)
				' Distance (nautical miles) is rounded to one decimal.
				' The track is rounded to whole degrees, with halves going to even.
				Distance = Math.Round(tblCampSTPT(i).Distance, 1)

				' Tracks are zero-padded to three digits: 7 with 12.3 gives "007" above "12.3",
				' and 45 gives "045".
				If Track < 100 Then
					If Track < 10 Then
						Text = "00" & Track & vbNewLine & Distance
					Else
						Text = "0" & Track & vbNewLine & Distance
					End If
				Else
					Text = Track & vbNewLine & Distance
				End If

				' The label is anchored at the leg's halfway point, placed as the steerpoints are.
				X = tblCampSTPT(i).HalfWayX / FeetPerPixel
				Y = (CampH - tblCampSTPT(i).HalfWayY) / FeetPerPixel

				' Act1 and Act2 are the actions two steps and one step back. Before i reaches 3
				' they are 0, so the first three labels are never suppressed by them.
				If i >= 3 Then
					Act1 = tblCampSTPT(i - 2).Action
					Act2 = tblCampSTPT(i - 1).Action
				Else
					Act1 = 0
					Act2 = 0
				End If
			Else
				' The mission-table branch mirrors the campaign branch field for field.
				Track = Math.Round(tblMissionSTPT(i).Track, 0)
				Distance = Math.Round(tblMissionSTPT(i).Distance, 1)

				If Track < 100 Then
					If Track < 10 Then
						Text = "00" & Track & vbNewLine & Distance
					Else
						Text = "0" & Track & vbNewLine & Distance
					End If
				Else
					Text = Track & vbNewLine & Distance
				End If

				X = tblMissionSTPT(i).HalfWayX / FeetPerPixel
				Y = (CampH - tblMissionSTPT(i).HalfWayY) / FeetPerPixel

				If i >= 3 Then
					Act1 = tblMissionSTPT(i - 2).Action
					Act2 = tblMissionSTPT(i - 1).Action
				Else
					Act1 = 0
					Act2 = 0
				End If
			End If

			'If waypoint 'Takeoff, Tailoff , Land or Landing then don't draw track
			If Act1 <> 7 And Act2 <> 7 Then
				'Only draw track if distance exceeds the set minimum
				If Distance > numTrkDist.Value Then
					'If track >0 and <= 30 then draw track
					If Track > 0 And Track <= 30 Then
						' A label appears only when Distance is strictly greater than numTrkDist.
						' The offset is chosen by track sector to move the text off the leg line,
						' and a rounded track of 0 matches no sector, so it gets no label.
						' Example: track 135 with FontSize 24 puts the text 48 pixels above the
						' halfway point.
						g.DrawString(Text, StptFont, BaseBrush, X + 0.5 * FontSize, Y - 0.5 * FontSize)
						'If track > 30 and <= 60 then draw track
					ElseIf Track > 30 And Track <= 60 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y)
						'If track > 60 and <= 80 then draw track
					ElseIf Track > 60 And Track <= 80 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y)
						'If track > 80 and <= 100 then draw track
					ElseIf Track > 80 And Track <= 100 Then
						g.DrawString(Text, StptFont, BaseBrush, X - FontSize, Y)
						'If track > 100 and <= 120 then draw track
					ElseIf Track > 100 And Track <= 120 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y)
						'If track > 120 and <= 150 then draw track
					ElseIf Track > 120 And Track <= 150 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y - 2 * FontSize)
						'If track > 150 and <= 180 then draw track
					ElseIf Track > 150 And Track <= 180 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y - FontSize)
						'If track > 180 and <= 210 then draw track
					ElseIf Track > 180 And Track <= 210 Then
						g.DrawString(Text, StptFont, BaseBrush, X + 0.5 * FontSize, Y - FontSize)
						'If track > 210 and <= 240 then draw track
					ElseIf Track > 210 And Track <= 240 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y - 2 * FontSize)
						'If track > 240 and <= 260 then draw track
					ElseIf Track > 240 And Track <= 260 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y)
						'If track > 260 and <= 280 then draw track
					ElseIf Track > 260 And Track <= 280 Then
						g.DrawString(Text, StptFont, BaseBrush, X - FontSize, Y)
						'If track > 280 and <= 300 then draw track
					ElseIf Track > 280 And Track <= 300 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y)
						'If track > 300 and <= 330 then draw track
					ElseIf Track > 300 And Track <= 330 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y - 2 * FontSize)
						'If track > 330 and <= 360 then draw track
					ElseIf Track > 330 And Track <= 360 Then
						g.DrawString(Text, StptFont, BaseBrush, X, Y - FontSize)
					End If
				End If
			End If
		Next
        ' The Graphics object, font and brush are created in this routine and released here before
        ' the bitmap is returned.
        g.Dispose()
        StptFont.Dispose()
        BaseBrush.Dispose()
        Return Map
    End Function
End Class
