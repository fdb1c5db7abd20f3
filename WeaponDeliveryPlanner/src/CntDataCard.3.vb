' Positions, sizes and re-fonts the data card control's left-hand column of buttons, status
' indicators and check boxes, plus the pnlPage_1 and pnlWx panels, for one of two fixed layouts
' chosen by the string in fclsMain.Screen. SetDatacardScreen hides pnlPage_1 while it works and
' puts it back at the end only if it was visible on entry. Each layout branch sets absolute pixel
' coordinates for the column, then hands off to a matching pair of Left and Right helper methods.
' The "1920x1080" and "1600x1200" values share one branch. Any other value leaves every control
' untouched.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Sets screen data depending on the screen layout.
    ''' </summary>
    Public Sub SetDatacardScreen()

        'Check if datacard screen is visble
        Dim blnVis As Boolean = False
        ' The page's visibility is captured before the next line forces it off, so the state can
        ' be restored at the end of the method.
        If pnlPage_1.Visible = True Then blnVis = True
        ' Hiding the page first means the many separate moves and resizes below, including those
        ' done by the helper methods, are not drawn one by one on a visible panel.
        pnlPage_1.Visible = False

        ' This is an exact string comparison against fclsMain.Screen. A value that matches neither
        ' branch skips all layout work, and the page is then simply restored to its original
        ' visibility.
        If fclsMain.Screen = "1280x960" Then

            ' At 900x675 the page has a 4:3 shape. Its x of 113 leaves a 9-pixel gap after the
            ' 96-pixel button column, which runs from x=8 to x=104.
            pnlPage_1.Location = New System.Drawing.Point(113, 7)
            pnlPage_1.Width = 900
            pnlPage_1.Height = 675

            ' pnlWx is half the page's width, at 450. It starts at x=572, which is inside the
            ' page's span of 113 to 1013, so the two panels overlap on screen whenever both are
            ' shown.
            pnlWx.Location = New System.Drawing.Point(572, 7)
            pnlWx.Width = 450
            pnlWx.Height = 675

            ' Left side
            btnWeather.Location = New System.Drawing.Point(8, 7)
            ' A new Font is built from the control's current family with a fixed point size and
            ' Regular style. Any bold or italic set on the control earlier is therefore replaced.
            btnWeather.Font = New System.Drawing.Font(btnWeather.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnWeather.Width = 96
            btnWeather.Height = 23

            ' btnATIS and btnKmSm split the 96-pixel row into two 48-pixel halves: one from 8 to
            ' 56 and the other from 56 to 104. Together they match the width of the full-width
            ' buttons above and below.
            btnATIS.Location = New System.Drawing.Point(8, 30)
            btnATIS.Font = New System.Drawing.Font(btnATIS.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnATIS.Width = 48
            btnATIS.Height = 23

            btnKmSm.Location = New System.Drawing.Point(56, 30)
            btnKmSm.Font = New System.Drawing.Font(btnKmSm.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnKmSm.Width = 48
            btnKmSm.Height = 23

            btnViewSolderaCodes.Location = New System.Drawing.Point(8, 53)
            ' This font takes its family from btnKmSm rather than from btnViewSolderaCodes itself.
            ' A change to btnKmSm's font family therefore carries over to this button as well.
            btnViewSolderaCodes.Font = New System.Drawing.Font(btnKmSm.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnViewSolderaCodes.Width = 96
            btnViewSolderaCodes.Height = 23

            ' The buttons above are stacked edge to edge in 23-pixel steps: 7, 30 and 53. The last
            ' of them ends at 76, and this button starts at 88, leaving a 12-pixel gap that begins
            ' a new group.
            btnTimer.Location = New System.Drawing.Point(8, 88)
            btnTimer.Font = New System.Drawing.Font(btnTimer.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnTimer.Width = 96
            btnTimer.Height = 23

            btnGetDTC.Location = New System.Drawing.Point(8, 112)
            btnGetDTC.Font = New System.Drawing.Font(btnGetDTC.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnGetDTC.Width = 96
            btnGetDTC.Height = 23

            btnSaveDTC.Location = New System.Drawing.Point(8, 135)
            btnSaveDTC.Font = New System.Drawing.Font(btnSaveDTC.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnSaveDTC.Width = 96
            btnSaveDTC.Height = 23

            ' The red and green callsign indicators get the same location and the same 16x16 size,
            ' so they sit exactly on top of each other. This method does not choose which one is
            ' visible.
            pnlCallsignRed.Location = New System.Drawing.Point(7, 159)
            pnlCallsignRed.Width = 16
            pnlCallsignRed.Height = 16

            pnlCallsignGreen.Location = New System.Drawing.Point(7, 159)
            pnlCallsignGreen.Width = 16
            pnlCallsignGreen.Height = 16

            ' The label's x of 23 is 7 plus the 16-pixel indicator width, which places the text
            ' directly to the right of the indicator square.
            lblCallsignIni.Location = New System.Drawing.Point(23, 161)
            ' The indicator labels use 8.25 points, slightly larger than the 8.0 used for the
            ' buttons in this layout.
            lblCallsignIni.Font = New System.Drawing.Font(lblCallsignIni.Font.FontFamily, 8.25, System.Drawing.FontStyle.Regular)
            lblCallsignIni.Width = 90
            lblCallsignIni.Height = 14

            pnlMissionRed.Location = New System.Drawing.Point(7, 182)
            pnlMissionRed.Width = 16
            pnlMissionRed.Height = 16

            pnlMissionGreen.Location = New System.Drawing.Point(7, 182)
            pnlMissionGreen.Width = 16
            pnlMissionGreen.Height = 16

            lblMissionIni.Location = New System.Drawing.Point(23, 183)
            lblMissionIni.Font = New System.Drawing.Font(lblMissionIni.Font.FontFamily, 8.25, System.Drawing.FontStyle.Regular)
            lblMissionIni.Width = 90
            lblMissionIni.Height = 14

            btnSelDiffFlight.Location = New System.Drawing.Point(8, 204)
            btnSelDiffFlight.Font = New System.Drawing.Font(btnSelDiffFlight.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnSelDiffFlight.Width = 96
            btnSelDiffFlight.Height = 23

            btnPrintPreview.Location = New System.Drawing.Point(8, 232)
            btnPrintPreview.Font = New System.Drawing.Font(btnPrintPreview.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnPrintPreview.Width = 96
            btnPrintPreview.Height = 23

            btnPrint.Location = New System.Drawing.Point(8, 254)
            btnPrint.Font = New System.Drawing.Font(btnPrint.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnPrint.Width = 96
            btnPrint.Height = 23

            btnChangeToFlight.Location = New System.Drawing.Point(8, 277)
            btnChangeToFlight.Font = New System.Drawing.Font(btnChangeToFlight.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnChangeToFlight.Width = 96
            btnChangeToFlight.Height = 23

            btnLoadDataCard.Location = New System.Drawing.Point(8, 306)
            btnLoadDataCard.Font = New System.Drawing.Font(btnLoadDataCard.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnLoadDataCard.Width = 96
            btnLoadDataCard.Height = 23

            ' The flight plan label is 58 pixels tall. Starting at y=332, it ends at 390, exactly
            ' where the first check box begins.
            lblFlightplan.Location = New System.Drawing.Point(7, 332)
            lblFlightplan.Font = New System.Drawing.Font(lblFlightplan.Font.FontFamily, 8.25, System.Drawing.FontStyle.Regular)
            lblFlightplan.Width = 99
            lblFlightplan.Height = 58

            ' The check boxes are 18 pixels tall but advance only 17 pixels each: 390, 407, 424
            ' and so on, up to 509. Each box therefore overlaps the next by one pixel.
            chbAction.Location = New System.Drawing.Point(10, 390)
            chbAction.Font = New System.Drawing.Font(chbAction.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            chbAction.Width = 101
            chbAction.Height = 18

            chbTos.Location = New System.Drawing.Point(10, 407)
            chbTos.Font = New System.Drawing.Font(chbTos.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            chbTos.Width = 101
            chbTos.Height = 18

            chbHdg.Location = New System.Drawing.Point(10, 424)
            chbHdg.Font = New System.Drawing.Font(chbHdg.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            chbHdg.Width = 101
            chbHdg.Height = 18

            chbDist.Location = New System.Drawing.Point(10, 441)
            chbDist.Font = New System.Drawing.Font(chbDist.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            chbDist.Width = 101
            chbDist.Height = 18

            chbKias.Location = New System.Drawing.Point(10, 458)
            chbKias.Font = New System.Drawing.Font(chbKias.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            chbKias.Width = 101
            chbKias.Height = 18

            chbAlt.Location = New System.Drawing.Point(10, 475)
            chbAlt.Font = New System.Drawing.Font(chbAlt.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            chbAlt.Width = 101
            chbAlt.Height = 18

            chbFuel.Location = New System.Drawing.Point(10, 492)
            chbFuel.Font = New System.Drawing.Font(chbFuel.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            chbFuel.Width = 101
            chbFuel.Height = 18

            chbFormation.Location = New System.Drawing.Point(10, 509)
            chbFormation.Font = New System.Drawing.Font(chbFormation.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            chbFormation.Width = 101
            chbFormation.Height = 18

            ' The save button starts at 530, three pixels below the point where chbFormation ends
            ' (509 + 18 = 527).
            btnSaveDataCard.Location = New System.Drawing.Point(10, 530)
            btnSaveDataCard.Font = New System.Drawing.Font(btnSaveDataCard.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnSaveDataCard.Width = 96
            btnSaveDataCard.Height = 23

            btnDatacardLocation.Location = New System.Drawing.Point(10, 559)
            btnDatacardLocation.Font = New System.Drawing.Font(btnDatacardLocation.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnDatacardLocation.Width = 96
            btnDatacardLocation.Height = 23

            btnKneeboard.Location = New System.Drawing.Point(10, 588)
            btnKneeboard.Font = New System.Drawing.Font(btnKneeboard.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnKneeboard.Width = 96
            btnKneeboard.Height = 23

            grpTime.Location = New System.Drawing.Point(10, 600)
            grpTime.Font = New System.Drawing.Font(grpTime.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            grpTime.Width = 96
            grpTime.Height = 40

            btnAirportSchedule.Location = New System.Drawing.Point(10, 650)
            ' Like btnViewSolderaCodes above, this button borrows another control's font family,
            ' here grpTime's, which was reassigned on the previous lines.
            btnAirportSchedule.Font = New System.Drawing.Font(grpTime.Font.FontFamily, 8.0, System.Drawing.FontStyle.Regular)
            btnAirportSchedule.Width = 96
            btnAirportSchedule.Height = 23

            ' The helpers run while the page is still hidden, so their layout work is also kept
            ' off screen until visibility is restored at the end of the method.
            SetScreen1280Left()
            SetScreen1280Right()

        ElseIf fclsMain.Screen = "1920x1080" Or fclsMain.Screen = "1600x1200" Then

            ' The page grows to 1267x950, about 1.41 times the 1280 layout in each direction (900
            ' x 1.408 ≈ 1267, 675 x 1.407 ≈ 950), which keeps the 4:3 shape. An x of 160 clears
            ' the wider button column, which ends at 8 + 142 = 150.
            pnlPage_1.Location = New System.Drawing.Point(160, 7)
            pnlPage_1.Width = 1267
            pnlPage_1.Height = 950

            ' A width of 634 is again about half the page width (1267 / 2 = 633.5). An x of 820
            ' lies inside the page's span of 160 to 1427, so the panels overlap here as well.
            pnlWx.Location = New System.Drawing.Point(820, 7)
            pnlWx.Width = 634
            pnlWx.Height = 950

            ' Left side
            btnWeather.Location = New System.Drawing.Point(8, 7)
            ' In this layout the buttons use 12-point text and become 142x28, up from 8 points and
            ' 96x23.
            btnWeather.Font = New System.Drawing.Font(btnWeather.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnWeather.Width = 142
            btnWeather.Height = 28

            ' btnATIS runs from 8 to 78 and btnKmSm from 80 to 150. That leaves a 2-pixel gap
            ' between them, unlike the pair that touches in the 1280 layout.
            btnATIS.Location = New System.Drawing.Point(8, 35)
            btnATIS.Font = New System.Drawing.Font(btnATIS.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnATIS.Width = 70
            btnATIS.Height = 28

            btnKmSm.Location = New System.Drawing.Point(80, 35)
            btnKmSm.Font = New System.Drawing.Font(btnKmSm.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnKmSm.Width = 70
            btnKmSm.Height = 28

            btnViewSolderaCodes.Location = New System.Drawing.Point(8, 63)
            btnViewSolderaCodes.Font = New System.Drawing.Font(btnKmSm.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnViewSolderaCodes.Width = 142
            btnViewSolderaCodes.Height = 28

            ' The previous button ends at 63 + 28 = 91, and btnTimer starts at 119. The 28-pixel
            ' gap here is one button height, larger than the 12-pixel gap in the 1280 layout.
            btnTimer.Location = New System.Drawing.Point(8, 119)
            btnTimer.Font = New System.Drawing.Font(btnTimer.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnTimer.Width = 142
            btnTimer.Height = 28

            btnGetDTC.Location = New System.Drawing.Point(8, 147)
            btnGetDTC.Font = New System.Drawing.Font(btnGetDTC.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnGetDTC.Width = 142
            btnGetDTC.Height = 28

            btnSaveDTC.Location = New System.Drawing.Point(8, 175)
            btnSaveDTC.Font = New System.Drawing.Font(btnSaveDTC.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnSaveDTC.Width = 142
            btnSaveDTC.Height = 28

            ' The indicator squares keep their 16x16 size in both layouts. Only their vertical
            ' position changes.
            pnlCallsignRed.Location = New System.Drawing.Point(7, 213)
            pnlCallsignRed.Width = 16
            pnlCallsignRed.Height = 16

            pnlCallsignGreen.Location = New System.Drawing.Point(7, 213)
            pnlCallsignGreen.Width = 16
            pnlCallsignGreen.Height = 16

            lblCallsignIni.Location = New System.Drawing.Point(23, 214)
            ' The callsign and mission labels grow to 10 points but keep the 90x14 box from the
            ' 1280 layout, so the larger text has the same room to fit in.
            lblCallsignIni.Font = New System.Drawing.Font(lblCallsignIni.Font.FontFamily, 10.0, System.Drawing.FontStyle.Regular)
            lblCallsignIni.Width = 90
            lblCallsignIni.Height = 14

            pnlMissionRed.Location = New System.Drawing.Point(7, 241)
            pnlMissionRed.Width = 16
            pnlMissionRed.Height = 16

            pnlMissionGreen.Location = New System.Drawing.Point(7, 241)
            pnlMissionGreen.Width = 16
            pnlMissionGreen.Height = 16

            lblMissionIni.Location = New System.Drawing.Point(23, 242)
            lblMissionIni.Font = New System.Drawing.Font(lblMissionIni.Font.FontFamily, 10.0, System.Drawing.FontStyle.Regular)
            lblMissionIni.Width = 90
            lblMissionIni.Height = 14

            btnSelDiffFlight.Location = New System.Drawing.Point(8, 269)
            btnSelDiffFlight.Font = New System.Drawing.Font(btnSelDiffFlight.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnSelDiffFlight.Width = 142
            btnSelDiffFlight.Height = 28

            btnPrintPreview.Location = New System.Drawing.Point(8, 310)
            btnPrintPreview.Font = New System.Drawing.Font(btnPrintPreview.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnPrintPreview.Width = 142
            btnPrintPreview.Height = 28

            btnPrint.Location = New System.Drawing.Point(8, 338)
            btnPrint.Font = New System.Drawing.Font(btnPrint.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnPrint.Width = 142
            btnPrint.Height = 28

            btnChangeToFlight.Location = New System.Drawing.Point(8, 366)
            btnChangeToFlight.Font = New System.Drawing.Font(btnChangeToFlight.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnChangeToFlight.Width = 142
            btnChangeToFlight.Height = 28

            btnLoadDataCard.Location = New System.Drawing.Point(8, 415)
            btnLoadDataCard.Font = New System.Drawing.Font(btnLoadDataCard.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnLoadDataCard.Width = 142
            btnLoadDataCard.Height = 28

            lblFlightplan.Location = New System.Drawing.Point(7, 450)
            ' The flight plan label keeps its 8.25-point font and 99x58 size from the 1280 layout.
            ' Only its position changes, to y=450.
            lblFlightplan.Font = New System.Drawing.Font(lblFlightplan.Font.FontFamily, 8.25, System.Drawing.FontStyle.Regular)
            lblFlightplan.Width = 99
            lblFlightplan.Height = 58

            ' In this layout the check boxes are 24 pixels tall but advance only 20 pixels each
            ' (510 to 650). Each box therefore overlaps the next by 4 pixels, and the width stays
            ' at 101 while the buttons widen to 142.
            chbAction.Location = New System.Drawing.Point(10, 510)
            chbAction.Font = New System.Drawing.Font(chbAction.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            chbAction.Width = 101
            chbAction.Height = 24

            chbTos.Location = New System.Drawing.Point(10, 530)
            chbTos.Font = New System.Drawing.Font(chbTos.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            chbTos.Width = 101
            chbTos.Height = 24

            chbHdg.Location = New System.Drawing.Point(10, 550)
            chbHdg.Font = New System.Drawing.Font(chbHdg.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            chbHdg.Width = 101
            chbHdg.Height = 24

            chbDist.Location = New System.Drawing.Point(10, 570)
            chbDist.Font = New System.Drawing.Font(chbDist.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            chbDist.Width = 101
            chbDist.Height = 24

            chbKias.Location = New System.Drawing.Point(10, 590)
            chbKias.Font = New System.Drawing.Font(chbKias.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            chbKias.Width = 101
            chbKias.Height = 24

            chbAlt.Location = New System.Drawing.Point(10, 610)
            chbAlt.Font = New System.Drawing.Font(chbAlt.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            chbAlt.Width = 101
            chbAlt.Height = 24

            chbFuel.Location = New System.Drawing.Point(10, 630)
            chbFuel.Font = New System.Drawing.Font(chbFuel.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            chbFuel.Width = 101
            chbFuel.Height = 24

            chbFormation.Location = New System.Drawing.Point(10, 650)
            chbFormation.Font = New System.Drawing.Font(chbFormation.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            chbFormation.Width = 101
            chbFormation.Height = 24

            ' The save button starts at 680, six pixels after chbFormation ends (650 + 24 = 674).
            btnSaveDataCard.Location = New System.Drawing.Point(10, 680)
            btnSaveDataCard.Font = New System.Drawing.Font(btnSaveDataCard.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnSaveDataCard.Width = 142
            btnSaveDataCard.Height = 28

            btnDatacardLocation.Location = New System.Drawing.Point(10, 708)
            btnDatacardLocation.Font = New System.Drawing.Font(btnDatacardLocation.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnDatacardLocation.Width = 142
            btnDatacardLocation.Height = 28

            btnKneeboard.Location = New System.Drawing.Point(10, 746)
            btnKneeboard.Font = New System.Drawing.Font(btnKneeboard.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnKneeboard.Width = 142
            btnKneeboard.Height = 28

            grpTime.Location = New System.Drawing.Point(10, 800)
            grpTime.Font = New System.Drawing.Font(grpTime.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            grpTime.Width = 142
            grpTime.Height = 40

            btnAirportSchedule.Location = New System.Drawing.Point(10, 860)
            btnAirportSchedule.Font = New System.Drawing.Font(grpTime.Font.FontFamily, 12.0, System.Drawing.FontStyle.Regular)
            btnAirportSchedule.Width = 142
            btnAirportSchedule.Height = 28

            ' The 1920 helper pair runs for both of the larger screen strings. In this layout,
            ' 1600x1200 receives exactly the same pixel positions as 1920x1080.
            SetScreen1920Left()
            SetScreen1920Right()

        End If

        ' Visibility is restored only when the page was visible on entry. A page that was hidden
        ' on entry stays hidden after the relayout.
        If blnVis = True Then pnlPage_1.Visible = True

    End Sub
End Class
