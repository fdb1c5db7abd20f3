' Renders the communications page of a data card as an image by copying the background image of
' pnlPage_2 into a new bitmap, drawing the text of many labels and text boxes at fixed pixel
' positions, and then overlaying the reform, holding, ingress and target plan bitmaps where they
' exist. One running vertical offset, staticDeltaY, moves down the page row by row, so each row's
' height depends on every increment before it, and inserting or removing a step shifts everything
' below it. The blnSwing flag chooses between two layouts for communication coordinates. Controls
' and plan bitmaps are only read, and the finished bitmap goes to the caller.
Partial Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Produces a new bitmap the same size as the panel's background image, so all the hard-coded
    ''' positions below assume that image's pixel layout; a background of another size would
    ''' misplace the text.
    ''' </summary>
    Public Function CreateJpgComm() As Bitmap
        ' One 12-point Arial font is used for every string, so changing its size moves text
        ' relative to the fixed columns and row heights.
        Dim oFont As Font = New Font("Arial", 12, FontStyle.Regular)
        ' The background is copied into a separate bitmap, so drawing here never alters the image
        ' shown on the panel.
        Dim oBitmap As New Bitmap(pnlPage_2.BackgroundImage)
        Dim oGraphic As Graphics = Graphics.FromImage(oBitmap)
        ' Far alignment makes the x coordinate the right edge of the text; it is used only for
        ' coordinates drawn in swing layout.
        Dim rightTextAlign As New StringFormat()
        rightTextAlign.Alignment = StringAlignment.Far
        Dim oBrush As New SolidBrush(Color.Black)
        Dim oBrushRed As New SolidBrush(Color.Red)
        ' intBase is added to every row's y so text sits a few pixels below the row line;
        ' intIncrement (30) and incrementSmall (29) are the two row heights used to step down the
        ' page.
        Dim intBase As Integer = 4
        Dim intIncrement As Integer = 30
        Dim incrementSmall As Integer = 29
        ' Column x positions in pixels; the text placed in each column is decided by each
        ' DrawString call and not by the variable's name, for example lblCommPushTime1 is drawn at
        ' xPushAlt and lblCommTot1 at xSpoof.
        Dim xCommand As Integer = 5
        Dim xCommandName As Integer = 100
        Dim xTof As Integer = 114
        Dim xPilots1 As Integer = 130
        Dim xPilots2 As Integer = 194
        Dim xPilots3 As Integer = 250
        Dim xIp As Integer = 286
        Dim xTgt As Integer = 296
        Dim xTot As Integer = 330
        Dim xTxo As Integer = 370
        Dim xPushTime As Integer = 390
        Dim xRtb As Integer = 444
        Dim xOff As Integer = 460
        Dim xTfwdp As Integer = 500
        Dim xRwy As Integer = 530
        Dim xRwyDepTime As Integer = 554
        Dim xHold As Integer = 562
        Dim xWind As Integer = 634
        Dim xQnh As Integer = 660
        ' xCoordAlt and xMsaa are both 690, so hold altitudes, force QNH and MSAA line up in one
        ' column.
        Dim xCoordAlt As Integer = 690
        Dim xMsaa As Integer = 690
        Dim xTaxi As Integer = 714
        Dim xRollPri As Integer = 836
        Dim xRollSec As Integer = 940
        Dim xFreq As Integer = 970
        Dim xTcn As Integer = 1010
        Dim xTransAlt As Integer = 1060
        Dim xPushAlt As Integer = 1130
        ' The values are not in left-to-right order: xFragged (1224) is left of xPushStart (1230),
        ' and xSpoof (1308) is left of xAmr (1346).
        Dim xPushStart As Integer = 1230
        Dim xFragged As Integer = 1224
        Dim xAmr As Integer = 1346
        Dim xSpoof As Integer = 1308
        Dim xChatter As Integer = 1478

        ' staticDeltaY is the top of the current row; starting at 2, the package name is drawn at
        ' y 6 (2 + intBase).
        Dim staticDeltaY As Integer = 2


        oGraphic.DrawString(lblCommPackage.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase)

        staticDeltaY += intIncrement

        ' Two row heights are skipped for the header rows, which leaves staticDeltaY at 62, so
        ' flight 1's first row is drawn at y 66.
        staticDeltaY += intIncrement

        ' Each flight's data is split over two rows, with calls, frequency, TACAN, transition
        ' altitude, push values and TOT on the right side of one row and callsign, aircraft, task,
        ' taxi, takeoff and hold on the left side of the next, so flight n's second row shares its
        ' y with flight n+1's first row.
        oGraphic.DrawString(lblCommCalls1.Text, oFont, oBrush, xRollPri, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommFreq1.Text, oFont, oBrush, xRollSec, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTcn1.Text, oFont, oBrush, xTcn, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommTransAlt1.Text, oFont, oBrush, xTransAlt, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommPushTime1.Text, oFont, oBrush, xPushAlt, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommPushAlt1.Text, oFont, oBrush, xPushStart, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTot1.Text, oFont, oBrush, xSpoof, staticDeltaY + intBase)


        ' staticDeltaY is now 92; flight 1's callsign row and flight 2's calls row are both drawn
        ' at y 96.
        staticDeltaY += intIncrement
        oGraphic.DrawString(lblCommCallsign1.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommAc1.Text, oFont, oBrush, xTof, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTask1.Text, oFont, oBrush, xPilots3, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTaxi1.Text, oFont, oBrush, xTxo, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTO1.Text, oFont, oBrush, xOff, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldPt1.Text, oFont, oBrush, xHold, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldAlt1.Text, oFont, oBrush, xCoordAlt, staticDeltaY + intBase)

        oGraphic.DrawString(lblCommCalls2.Text, oFont, oBrush, xRollPri, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommFreq2.Text, oFont, oBrush, xRollSec, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTcn2.Text, oFont, oBrush, xTcn, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommTransAlt2.Text, oFont, oBrush, xTransAlt, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommPushTime2.Text, oFont, oBrush, xPushAlt, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommPushAlt2.Text, oFont, oBrush, xPushStart, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTot2.Text, oFont, oBrush, xSpoof, staticDeltaY + intBase)


        ' staticDeltaY is now 122, so flight 2's callsign row is at y 126.
        staticDeltaY += intIncrement
        oGraphic.DrawString(lblCommCallsign2.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommAc2.Text, oFont, oBrush, xTof, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTask2.Text, oFont, oBrush, xPilots3, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTaxi2.Text, oFont, oBrush, xTxo, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTO2.Text, oFont, oBrush, xOff, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldPt2.Text, oFont, oBrush, xHold, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldAlt2.Text, oFont, oBrush, xCoordAlt, staticDeltaY + intBase)

        ' Flight 3's first row adds 2 instead of intBase, so it lands at y 124, two pixels above
        ' flight 2's callsign row drawn at the same staticDeltaY.
        oGraphic.DrawString(lblCommCalls3.Text, oFont, oBrush, xRollPri, staticDeltaY + 2)
        oGraphic.DrawString(lblCommFreq3.Text, oFont, oBrush, xRollSec, staticDeltaY + 2)
        oGraphic.DrawString(lblCommTcn3.Text, oFont, oBrush, xTcn, staticDeltaY + 2)
        oGraphic.DrawString(txtCommTransAlt3.Text, oFont, oBrush, xTransAlt, staticDeltaY + 2)
        oGraphic.DrawString(lblCommPushTime3.Text, oFont, oBrush, xPushAlt, staticDeltaY + 2)
        oGraphic.DrawString(lblCommPushAlt3.Text, oFont, oBrush, xPushStart, staticDeltaY + 2)
        oGraphic.DrawString(lblCommTot3.Text, oFont, oBrush, xSpoof, staticDeltaY + 2)

        ' Rows from here step by 29: staticDeltaY becomes 151, then 180 for flights 4 and 5, then
        ' 209 for flight 5's callsign row.
        staticDeltaY += incrementSmall

        oGraphic.DrawString(lblCommCallsign3.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommAc3.Text, oFont, oBrush, xTof, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTask3.Text, oFont, oBrush, xPilots3, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTaxi3.Text, oFont, oBrush, xTxo, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTO3.Text, oFont, oBrush, xOff, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldPt3.Text, oFont, oBrush, xHold, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldAlt3.Text, oFont, oBrush, xCoordAlt, staticDeltaY + intBase)

        oGraphic.DrawString(lblCommCalls4.Text, oFont, oBrush, xRollPri, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommFreq4.Text, oFont, oBrush, xRollSec, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTcn4.Text, oFont, oBrush, xTcn, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommTransAlt4.Text, oFont, oBrush, xTransAlt, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommPushTime4.Text, oFont, oBrush, xPushAlt, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommPushAlt4.Text, oFont, oBrush, xPushStart, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTot4.Text, oFont, oBrush, xSpoof, staticDeltaY + intBase)

        staticDeltaY += incrementSmall

        oGraphic.DrawString(lblCommCallsign4.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommAc4.Text, oFont, oBrush, xTof, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTask4.Text, oFont, oBrush, xPilots3, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTaxi4.Text, oFont, oBrush, xTxo, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTO4.Text, oFont, oBrush, xOff, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldPt4.Text, oFont, oBrush, xHold, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldAlt4.Text, oFont, oBrush, xCoordAlt, staticDeltaY + intBase)

        oGraphic.DrawString(lblCommCalls5.Text, oFont, oBrush, xRollPri, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommFreq5.Text, oFont, oBrush, xRollSec, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTcn5.Text, oFont, oBrush, xTcn, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommTransAlt5.Text, oFont, oBrush, xTransAlt, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommPushTime5.Text, oFont, oBrush, xPushAlt, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommPushAlt5.Text, oFont, oBrush, xPushStart, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTot5.Text, oFont, oBrush, xSpoof, staticDeltaY + intBase)

        staticDeltaY += incrementSmall


        oGraphic.DrawString(lblCommCallsign5.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommAc5.Text, oFont, oBrush, xTof, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTask5.Text, oFont, oBrush, xPilots3, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTaxi5.Text, oFont, oBrush, xTxo, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommTO5.Text, oFont, oBrush, xOff, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldPt5.Text, oFont, oBrush, xHold, staticDeltaY + intBase)
        oGraphic.DrawString(txtCommHoldAlt5.Text, oFont, oBrush, xCoordAlt, staticDeltaY + intBase)

        ' Subtracting 2 and then adding 29 gives a net step of 27, from 209 to 236, for the roll
        ' call row.
        staticDeltaY -= 2

        staticDeltaY += incrementSmall

        ' Roll call text starts at xRollSec + 25 (965); the take-off-to-push, TOT window,
        ' re-attack window, last out and EOB update rows use the same x.
        oGraphic.DrawString(txtRollCall.Text, oFont, oBrush, xRollSec + 25, staticDeltaY + intBase)


        ' Ramrod fields go from xTcn + 20 (1030) to xTcn + 306 (1316) at about 32-pixel spacing;
        ' the gap between _6 and _7 is 30 instead of 32.
        oGraphic.DrawString(txtRamrod_0.Text, oFont, oBrush, xTcn + 20, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_1.Text, oFont, oBrush, xTcn + 52, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_2.Text, oFont, oBrush, xTcn + 84, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_3.Text, oFont, oBrush, xTcn + 116, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_4.Text, oFont, oBrush, xTcn + 148, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_5.Text, oFont, oBrush, xTcn + 180, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_6.Text, oFont, oBrush, xTcn + 212, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_7.Text, oFont, oBrush, xTcn + 242, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_8.Text, oFont, oBrush, xTcn + 274, staticDeltaY + intBase)
        oGraphic.DrawString(txtRamrod_9.Text, oFont, oBrush, xTcn + 306, staticDeltaY + intBase)

        ' The four bullseye values follow the last ramrod field at 64-pixel spacing, from x 1348
        ' to 1540.
        oGraphic.DrawString(txtBalt.Text, oFont, oBrush, xTcn + 338, staticDeltaY + intBase)
        oGraphic.DrawString(txtBhead.Text, oFont, oBrush, xTcn + 402, staticDeltaY + intBase)
        oGraphic.DrawString(txtBnum.Text, oFont, oBrush, xTcn + 466, staticDeltaY + intBase)
        oGraphic.DrawString(txtBfuel.Text, oFont, oBrush, xTcn + 530, staticDeltaY + intBase)

        'PP
        staticDeltaY += incrementSmall


        ' staticDeltaY is 265 here after the 29-pixel step above; this row holds the position
        ' coordinates, both runways with their taxi times, and the EOB update.
        oGraphic.DrawString(lblLat.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
        oGraphic.DrawString(lblLon.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)

        oGraphic.DrawString(txtRwy1.Text, oFont, oBrush, xRtb, staticDeltaY + intBase)
        oGraphic.DrawString(lblRwyTaxiTime1.Text, oFont, oBrush, xRwy, staticDeltaY + intBase)

        oGraphic.DrawString(txtRwy2.Text, oFont, oBrush, xWind, staticDeltaY + intBase)
        oGraphic.DrawString(lblRwyTaxiTime2.Text, oFont, oBrush, xTaxi, staticDeltaY + intBase)


        oGraphic.DrawString(txtEobUpdate.Text, oFont, oBrush, xRollSec + 25, staticDeltaY + intBase)

        ' Communication entries 1 to 9 begin here at staticDeltaY 294, one per row, each with
        ' function, name and optional coordinates on the left side of the page.
        staticDeltaY += incrementSmall

        oGraphic.DrawString(lblCommFunc1.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName1.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)

        ' Coordinates are drawn only when the latitude text is non-empty; the longitude is drawn
        ' with it even if its own text is empty.
        If lblCommLat1.Text <> "" Then
            ' In swing layout the texts are drawn as they are and right-aligned to end at x 286
            ' and 390; otherwise they get fixed "N" and "E" prefixes and start at x 194 and 296,
            ' so the displayed hemisphere letters never depend on the data.
            If blnSwing Then
                oGraphic.DrawString(lblCommLat1.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon1.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat1.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon1.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If


        ' The take-off-to-push, TOT window, re-attack window and last out rows share one set of
        ' column offsets from xTcn: callsign at +18, then primary, secondary, tertiary and HQ at
        ' +248, +335, +422 and +508.
        oGraphic.DrawString(txtTakeOffToPush.Text, oFont, oBrush, xRollSec + 25, staticDeltaY + intBase)
        oGraphic.DrawString(txtTakeOffToPushCallsign.Text, oFont, oBrush, xTcn + 18, staticDeltaY + intBase)
        oGraphic.DrawString(txtTakeOffToPushPri.Text, oFont, oBrush, xTcn + 248, staticDeltaY + intBase)
        oGraphic.DrawString(txtTakeOffToPushSec.Text, oFont, oBrush, xTcn + 335, staticDeltaY + intBase)
        oGraphic.DrawString(txtTakeOffToPushTer.Text, oFont, oBrush, xTcn + 422, staticDeltaY + intBase)
        oGraphic.DrawString(txtTakeOffToPushHq.Text, oFont, oBrush, xTcn + 508, staticDeltaY + intBase)

        ' staticDeltaY becomes 323 for communication entry 2, which shares its row with standard
        ' QNH, force QNH and the TOT window.
        staticDeltaY += incrementSmall
        oGraphic.DrawString(lblCommFunc2.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName2.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)
        If lblCommLat2.Text <> "" Then
            If blnSwing Then
                oGraphic.DrawString(lblCommLat2.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon2.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat2.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon2.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If

        ' Standard QNH goes at xTfwdp (500) and force QNH at xMsaa (690); transition level and
        ' MSAA use the same two columns one row lower.
        oGraphic.DrawString(txtStdQnh.Text, oFont, oBrush, xTfwdp, staticDeltaY + intBase)
        oGraphic.DrawString(txtForceQnh.Text, oFont, oBrush, xMsaa, staticDeltaY + intBase)

        oGraphic.DrawString(txtTotWindow.Text, oFont, oBrush, xRollSec + 25, staticDeltaY + intBase)
        oGraphic.DrawString(txtTotWindowCallsign.Text, oFont, oBrush, xTcn + 18, staticDeltaY + intBase)
        oGraphic.DrawString(txtTotWindowPri.Text, oFont, oBrush, xTcn + 248, staticDeltaY + intBase)
        oGraphic.DrawString(txtTotWindowSec.Text, oFont, oBrush, xTcn + 335, staticDeltaY + intBase)
        oGraphic.DrawString(txtTotWindowTer.Text, oFont, oBrush, xTcn + 422, staticDeltaY + intBase)
        oGraphic.DrawString(txtTotWindowHq.Text, oFont, oBrush, xTcn + 508, staticDeltaY + intBase)

        staticDeltaY += incrementSmall
        oGraphic.DrawString(lblCommFunc3.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName3.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)
        If lblCommLat3.Text <> "" Then
            If blnSwing Then
                oGraphic.DrawString(lblCommLat3.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon3.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat3.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon3.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If


        oGraphic.DrawString(txtTransitLvl.Text, oFont, oBrush, xTfwdp, staticDeltaY + intBase)
        oGraphic.DrawString(txtMSAA.Text, oFont, oBrush, xMsaa, staticDeltaY + intBase)

        oGraphic.DrawString(txtReAttackWindow.Text, oFont, oBrush, xRollSec + 25, staticDeltaY + intBase)
        oGraphic.DrawString(txtReAttackWindowCallsign.Text, oFont, oBrush, xTcn + 18, staticDeltaY + intBase)
        oGraphic.DrawString(txtReAttackWindowPri.Text, oFont, oBrush, xTcn + 248, staticDeltaY + intBase)
        oGraphic.DrawString(txtReAttackWindowSec.Text, oFont, oBrush, xTcn + 335, staticDeltaY + intBase)
        oGraphic.DrawString(txtReAttackWindowTer.Text, oFont, oBrush, xTcn + 422, staticDeltaY + intBase)
        oGraphic.DrawString(txtReAttackWindowHq.Text, oFont, oBrush, xTcn + 508, staticDeltaY + intBase)

        ' This step is 30 and not 29, so communication entry 4 is at staticDeltaY 382 and not 381,
        ' and every later row moves down by one extra pixel.
        staticDeltaY += intIncrement
        oGraphic.DrawString(lblCommFunc4.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName4.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)
        If lblCommLat4.Text <> "" Then
            If blnSwing Then
                oGraphic.DrawString(lblCommLat4.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon4.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat4.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon4.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If

        oGraphic.DrawString(txtLastOut.Text, oFont, oBrush, xRollSec + 25, staticDeltaY + intBase)
        oGraphic.DrawString(txtLastOutCallsign.Text, oFont, oBrush, xTcn + 18, staticDeltaY + intBase)
        oGraphic.DrawString(txtLastOutPri.Text, oFont, oBrush, xTcn + 248, staticDeltaY + intBase)
        oGraphic.DrawString(txtLastOutSec.Text, oFont, oBrush, xTcn + 335, staticDeltaY + intBase)
        oGraphic.DrawString(txtLastOutTer.Text, oFont, oBrush, xTcn + 422, staticDeltaY + intBase)
        oGraphic.DrawString(txtLastOutHq.Text, oFont, oBrush, xTcn + 508, staticDeltaY + intBase)

        ' staticDeltaY becomes 411 here; entries 5 to 9 then follow every 29 pixels, up to 527 for
        ' entry 9.
        staticDeltaY += incrementSmall
        oGraphic.DrawString(lblCommFunc5.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName5.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)
        If lblCommLat5.Text <> "" Then
            If blnSwing Then
                oGraphic.DrawString(lblCommLat5.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon5.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat5.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon5.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If


        ' From entry 6 on, the rows hold only the communication entry, because no right-hand
        ' timing row is drawn with them.
        staticDeltaY += incrementSmall
        oGraphic.DrawString(lblCommFunc6.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName6.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)
        If lblCommLat6.Text <> "" Then
            If blnSwing Then
                oGraphic.DrawString(lblCommLat6.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon6.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat6.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon6.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If


        staticDeltaY += incrementSmall
        oGraphic.DrawString(lblCommFunc7.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName7.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)
        If lblCommLat7.Text <> "" Then
            If blnSwing Then
                oGraphic.DrawString(lblCommLat7.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon7.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat7.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon7.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If

        staticDeltaY += incrementSmall
        oGraphic.DrawString(lblCommFunc8.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName8.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)
        If lblCommLat8.Text <> "" Then
            If blnSwing Then
                oGraphic.DrawString(lblCommLat8.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon8.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat8.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon8.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If


        staticDeltaY += incrementSmall
        oGraphic.DrawString(lblCommFunc9.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)
        oGraphic.DrawString(lblCommName9.Text, oFont, oBrush, xCommandName, staticDeltaY + intBase)
        If lblCommLat9.Text <> "" Then
            If blnSwing Then
                oGraphic.DrawString(lblCommLat9.Text, oFont, oBrush, xIp, staticDeltaY + intBase, rightTextAlign)
                oGraphic.DrawString(lblCommLon9.Text, oFont, oBrush, xPushTime, staticDeltaY + intBase, rightTextAlign)
            Else
                oGraphic.DrawString("N" & lblCommLat9.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
                oGraphic.DrawString("E" & lblCommLon9.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
            End If
        End If

        ' A 30-pixel and a 29-pixel step, 527 to 586, skip one row before the bullseye row.
        staticDeltaY += intIncrement

        staticDeltaY += incrementSmall

        ' The bullseye name is drawn at the left margin even when no bullseye coordinates are set.
        oGraphic.DrawString(txtBullseye.Text, oFont, oBrush, xCommand, staticDeltaY + intBase)

        ' Bullseye coordinates always get the "N" and "E" prefixes; blnSwing is not checked for
        ' them.
        If lblCommBullLat.Text <> "" Then
            oGraphic.DrawString("N" & lblCommBullLat.Text, oFont, oBrush, xPilots2, staticDeltaY + intBase)
            oGraphic.DrawString("E" & lblCommBullLon.Text, oFont, oBrush, xTgt, staticDeltaY + intBase)
        End If

        ' This step and the next skip one row, 586 to 644, so the speed row is drawn at y 648.
        staticDeltaY += incrementSmall


        'PP
        staticDeltaY += incrementSmall
        ' Medium-level speed goes at x 130 and low-level speed at x 330.
        oGraphic.DrawString(txtSpdMedLvl.Text, oFont, oBrush, xPilots1, staticDeltaY + intBase)
        oGraphic.DrawString(txtSpdLowLvl.Text, oFont, oBrush, xTot, staticDeltaY + intBase)

        ' The steps from here through the next two numbered lines move staticDeltaY from 644 to
        ' 879 over rows that get no text: 30, then five of 29, then 30 and 30.
        staticDeltaY += intIncrement

        'PP
        staticDeltaY += incrementSmall


        'PP
        staticDeltaY += incrementSmall


        'PP
        staticDeltaY += incrementSmall


        'PP
        staticDeltaY += incrementSmall


        'PP
        staticDeltaY += incrementSmall
        ' These last two 30-pixel steps complete the skip, so the first brevity row is drawn at y
        ' 883.
        staticDeltaY += intIncrement
        staticDeltaY += intIncrement

        ' The brevity rows are drawn in three columns at x 970, 1224 and 1478; the first two steps
        ' are 30 (879, 909, 939) and the rest are 29.
        oGraphic.DrawString(txtAsFragged.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtAMR.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtSpoofing.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        staticDeltaY += intIncrement
        oGraphic.DrawString(txtOnStation.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtWfZoneActive.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtChatterMarkPri.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        staticDeltaY += intIncrement
        oGraphic.DrawString(txtOffStation.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtWfZoneCancelled.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtChatterMarkSec.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        ' From here the rows step by 29: 968, 997 and then 1026 for the row that adds the blue and
        ' red safe-area columns.
        staticDeltaY += incrementSmall
        oGraphic.DrawString(txtPushing.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtAttPriTgt.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtChatterMarkTer.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        staticDeltaY += incrementSmall
        oGraphic.DrawString(txtReqRolex.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtAttSecTgt.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtChatterMarkHq.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)

        staticDeltaY += incrementSmall

        ' Blue and red safe-area and block values go at xRtb (444) and xQnh (660), to the left of
        ' the three brevity columns.
        oGraphic.DrawString(txtBlueSafeArea.Text, oFont, oBrush, xRtb, staticDeltaY + intBase)
        oGraphic.DrawString(txtRedSafeArea.Text, oFont, oBrush, xQnh, staticDeltaY + intBase)
        oGraphic.DrawString(txtRolex.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtAttSucc.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtLameDuck.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        staticDeltaY += incrementSmall
        oGraphic.DrawString(txtBlueBlocks1.Text, oFont, oBrush, xRtb, staticDeltaY + intBase)
        oGraphic.DrawString(txtRedBlocks1.Text, oFont, oBrush, xQnh, staticDeltaY + intBase)
        oGraphic.DrawString(txtMissionAbort.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtAttUnSucc.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtWoundedBird.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        staticDeltaY += incrementSmall
        oGraphic.DrawString(txtBlueBlocks2.Text, oFont, oBrush, xRtb, staticDeltaY + intBase)
        oGraphic.DrawString(txtRedBlocks2.Text, oFont, oBrush, xQnh, staticDeltaY + intBase)
        oGraphic.DrawString(txtPackageAbort.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtTgtObs.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtBailout.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        staticDeltaY += incrementSmall
        ' The hard deck value goes at x 554 and has no red counterpart in this row.
        oGraphic.DrawString(txtHardDeck.Text, oFont, oBrush, xRwyDepTime, staticDeltaY + intBase)
        oGraphic.DrawString(txtMissionSucc.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtReattack.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtEscortRoll.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        staticDeltaY += incrementSmall
        oGraphic.DrawString(txtMissionUnSucc.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtLastOfTgt.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        ' The two extra rows put their first field at xAmr (1346), between the second column at
        ' 1224 and the third at 1478; the last row is drawn at y 1175.
        oGraphic.DrawString(txtExtra1_1.Text, oFont, oBrush, xAmr, staticDeltaY + intBase)
        oGraphic.DrawString(txtExtra1_2.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)
        staticDeltaY += incrementSmall
        oGraphic.DrawString(txtBombJett.Text, oFont, oBrush, xFreq, staticDeltaY + intBase)
        oGraphic.DrawString(txtRtb.Text, oFont, oBrush, xFragged, staticDeltaY + intBase)
        oGraphic.DrawString(txtExtra2_1.Text, oFont, oBrush, xAmr, staticDeltaY + intBase)
        oGraphic.DrawString(txtExtra2_2.Text, oFont, oBrush, xChatter, staticDeltaY + intBase)


        '----------------------------------------------
        Dim locRefomX As New Point
        ' Each plan image is drawn with its top-left corner at a fixed point: reform at (396,
        ' 411), holding at (1, 707), ingress at (834, 440) and target at (834, 678).
        Dim locHoldX As New Point
        Dim locIngressX As New Point
        Dim locTargetX As New Point

        locRefomX.X = 396
        locRefomX.Y = 411

        ' Plan images are drawn after all the text, so they cover any text that lies under them; a
        ' plan that is Nothing is skipped and the background shows through.
        If Not IsNothing(bmpReformPlan) Then
            oGraphic.DrawImage(bmpReformPlan, locRefomX)
        End If

        locHoldX.X = 1
        locHoldX.Y = 707

        If Not IsNothing(bmpHoldingPlan) Then
            oGraphic.DrawImage(bmpHoldingPlan, locHoldX)
        End If

        locIngressX.X = 834
        locIngressX.Y = 440

        If Not IsNothing(bmpIngressPlan) Then
            oGraphic.DrawImage(bmpIngressPlan, locIngressX)
        End If

        locTargetX.X = 834
        locTargetX.Y = 678

        If Not IsNothing(bmpTargetPlan) Then
            oGraphic.DrawImage(bmpTargetPlan, locTargetX)
        End If


        ' The Graphics and the drawing objects are released here. The bitmap stays usable and is handed to the caller.
        oGraphic.Dispose()
        ' oFont, rightTextAlign, oBrush and oBrushRed are created in this method and used nowhere
        ' else, so they are disposed here; none of them is needed to use the returned bitmap.
        oFont.Dispose()
        rightTextAlign.Dispose()
        oBrush.Dispose()
        oBrushRed.Dispose()
        ' This forces a full garbage collection every time the page is rendered.
        GC.Collect()

        ' The caller owns the returned bitmap and is responsible for disposing it when done.
        Return oBitmap
    End Function

End Class
