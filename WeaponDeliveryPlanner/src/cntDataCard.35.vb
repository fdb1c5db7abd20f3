' Turns the data card's current on-screen values into one image. It copies pnlPage_1's background
' picture and draws the text of the control's labels, text boxes and radio buttons onto it at
' fixed pixel positions. The single function works down the card in one pass, moving a running
' vertical position from row to row while the x, y and a locals supply the column positions. Two
' values are drawn in red when flags on fclsMain.cntPerformance are set, and checked radio buttons
' add a "* " marker to a name. A picture chosen by fclsMain.cntDTC.strProfile is then scaled into
' a fixed box, and the finished Bitmap is returned for the caller to keep.
Partial Public Class cntDataCard
    Inherits UserControl

    ''' <summary>
    ''' Builds the whole card in one pass and returns a new Bitmap. It reads only control text,
    ''' radio button states and fclsMain members at the moment of the call, so any calculation that
    ''' fills those labels must run first. Nothing is saved or shown here; the caller decides what
    ''' to do with the result.
    ''' </summary>
    Public Function CreateJpgData() As Bitmap
        ' This single Arial 12 regular font is used for every string on the card. The fixed
        ' positions below are set for this size, so a larger font would make neighbouring fields
        ' overlap. It is disposed near the end.
        Dim fntType As New Font("Arial", 12, FontStyle.Regular)
        ' Drawing goes onto a new Bitmap built from the panel's background, so the panel's own
        ' image is left unchanged. pnlPage_1.BackgroundImage must be set before this is called.
        ' Every coordinate below is a pixel position in this copy, so the layout assumes a
        ' background of the size the card was designed for.
        Dim imgCard As New Bitmap(pnlPage_1.BackgroundImage)
        ' Every DrawString and DrawImage call on the card goes through this Graphics object, which
        ' is disposed before the function returns.
        Dim canCard As Graphics = Graphics.FromImage(imgCard)
        Dim sbBlack As New SolidBrush(Color.Black)
        ' The red brush is used for exactly two fields, gross weight and refusal, and only when
        ' their flags are set.
        Dim sbRed As New SolidBrush(Color.Red)
        ' x1 to x25 are horizontal column positions in pixels, used as the left edge of the text.
        ' There are two exceptions: x1 (12) is only added to y2 to place the lblTOS column, and x2
        ' (4) is never a column. Instead x2 is added to the row position as a small downward nudge
        ' in almost every call.
        Dim x1 As Integer = 12
        Dim x2 As Integer = 4
        Dim x3 As Integer = 28
        Dim x4 As Integer = 110
        Dim x5 As Integer = 185
        Dim x6 As Integer = 320
        Dim x7 As Integer = 400
        Dim x8 As Integer = 476
        Dim x9 As Integer = 560
        Dim x10 As Integer = 640
        Dim x11 As Integer = 710
        Dim x12 As Integer = 850
        Dim x13 As Integer = 890
        Dim x14 As Integer = 926
        Dim x15 As Integer = 990
        Dim x16 As Integer = 1054
        Dim x17 As Integer = 1120
        Dim x18 As Integer = 1184
        Dim x19 As Integer = 1200
        Dim x20 As Integer = 1280
        Dim x21 As Integer = 1350
        Dim x22 As Integer = 1418
        Dim x23 As Integer = 1440
        Dim x24 As Integer = 1530
        Dim x25 As Integer = 1542

        ' Despite the letter, y1 to y14 are also passed as horizontal positions. y1 to y8 are the
        ' eight columns of the 24-row action table, and y9 to y14 (946 to 1500) place the six
        ' txtEws values along a single row.
        Dim y1 As Integer = 90
        Dim y2 As Integer = 185
        Dim y3 As Integer = 334
        Dim y4 As Integer = 410
        Dim y5 As Integer = 476
        Dim y6 As Integer = 560
        Dim y7 As Integer = 640
        Dim y8 As Integer = 710
        Dim y9 As Integer = 946
        Dim y10 As Integer = 1046
        Dim y11 As Integer = 1156
        Dim y12 As Integer = 1262
        Dim y13 As Integer = 1370
        Dim y14 As Integer = 1500

        ' a1 to a7 are horizontal positions as well. a1 (940) and a2 (1310) place the two weapon
        ' submode fields, and a3 to a7 (1396 to 1564) place the txtMtr, txtFr, txtMar, txtDr and
        ' txtDor columns of the class rows.
        Dim a1 As Integer = 940
        Dim a2 As Integer = 1310
        Dim a3 As Integer = 1396
        Dim a4 As Integer = 1440
        Dim a5 As Integer = 1480
        Dim a6 As Integer = 1520
        Dim a7 As Integer = 1564

        ' line_left (1268) is the left edge of the txtRoe and txtExtra lines. It equals x20 - 12,
        ' so those texts start in the same column as the class fields and the tanker, AWACS, JSTAR
        ' and FAC location fields.
        Dim line_left As Integer = 1268

        ' line is the top of the current row. Each block first adds 27 or 30 to it and then draws
        ' at line + x2, with a few fields nudged up or down a little. For example, the first row's
        ' text top is at 27 + 4 = 31.
        Dim line As Integer = 27

        ' Header row at y 31: ATIS, callsign, package and mission, each in its own column.
        canCard.DrawString(lblAtis1.Text, fntType, sbBlack, x4, line + x2)
        canCard.DrawString(lblCallsign1.Text, fntType, sbBlack, x15, line + x2)
        canCard.DrawString(lblPackage1.Text, fntType, sbBlack, x19, line + x2)
        canCard.DrawString(lblMission.Text, fntType, sbBlack, x21, line + x2)

        ' line becomes 57. lblAtis2 is drawn at exactly 57 without the x2 nudge, while the
        ' take-off spec and internal fuel values sit 2 pixels lower, at 59.
        line = line + 30
        canCard.DrawString(lblAtis2.Text, fntType, sbBlack, x4, line)
        canCard.DrawString(lblTOSpec.Text, fntType, sbBlack, x21, line + 2)
        canCard.DrawString(lblIntFuel.Text, fntType, sbBlack, x24, line + 2)

        ' line becomes 84, so this row's text is at 88.
        line = line + 27
        canCard.DrawString(lblAA.Text, fntType, sbBlack, x13, line + x2)
        ' The gross weight turns red when blnOverweight is True. The flag is read straight from
        ' fclsMain.cntPerformance, so that object must exist and already hold the result for the
        ' current load.
        If fclsMain.cntPerformance.blnOverweight = True Then
            canCard.DrawString(lblGrossWgt.Text, fntType, sbRed, x19, line + x2)
        Else
            canCard.DrawString(lblGrossWgt.Text, fntType, sbBlack, x19, line + x2)
        End If
        canCard.DrawString(lblRotation.Text, fntType, sbBlack, x21, line + x2)
        canCard.DrawString(lblTOFuel.Text, fntType, sbBlack, x24, line + x2)

        ' The departure, arrival and alternate rows are drawn at y 115, 142 and 169 using the same
        ' columns (x4 and x6 to x11). This lines up name, TCN, UHF, VHF, elevation, runway and ILS
        ' as a three-row table.
        line = line + 27
        canCard.DrawString(lblDepName.Text, fntType, sbBlack, x4, line + x2)
        canCard.DrawString(lblDepTCN.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(lblDEP_UHF.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(lblDEP_VHF.Text, fntType, sbBlack, x8, line + x2)
        canCard.DrawString(lblDepElv.Text, fntType, sbBlack, x9, line + x2)
        canCard.DrawString(lblDepRWY.Text, fntType, sbBlack, x10, line + x2)
        canCard.DrawString(lblDepILS.Text, fntType, sbBlack, x11, line + x2)
        canCard.DrawString(lblAG.Text, fntType, sbBlack, x13, line + x2)
        canCard.DrawString(lblDrag.Text, fntType, sbBlack, x19, line + x2)
        ' The refusal value is drawn in red when blnRefusal is True on the same performance
        ' object, and black otherwise.
        If fclsMain.cntPerformance.blnRefusal = True Then
            canCard.DrawString(lblRefusal.Text, fntType, sbRed, x21, line + x2)
        Else
            canCard.DrawString(lblRefusal.Text, fntType, sbBlack, x21, line + x2)
        End If
        ' txtSetFuel lands in the x24 column (1530), under the internal and take-off fuel values
        ' from the rows above.
        canCard.DrawString(txtSetFuel.Text, fntType, sbBlack, x24, line + x2)

        line = line + 27
        canCard.DrawString(lblArrName.Text, fntType, sbBlack, x4, line + x2)
        canCard.DrawString(lblArrTCN.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(lblARR_UHF.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(lblARR_VHF.Text, fntType, sbBlack, x8, line + x2)
        canCard.DrawString(lblArrElv.Text, fntType, sbBlack, x9, line + x2)
        canCard.DrawString(lblArrRWY.Text, fntType, sbBlack, x10, line + x2)
        canCard.DrawString(lblArrILS.Text, fntType, sbBlack, x11, line + x2)
        canCard.DrawString(lblECM.Text, fntType, sbBlack, x13, line + x2)
        ' txtALOW, txtMSL and the Soldera values take the x19 and x21 columns, the same ones used
        ' for gross weight, drag, rotation and refusal above.
        canCard.DrawString(txtALOW.Text, fntType, sbBlack, x19, line + x2)
        canCard.DrawString(lblSolderaP.Text, fntType, sbBlack, x21, line + x2)
        canCard.DrawString(txtJoker.Text, fntType, sbBlack, x24, line + x2)

        line = line + 27
        canCard.DrawString(lblAltnName.Text, fntType, sbBlack, x4, line + x2)
        canCard.DrawString(lblAltnTCN.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(lblALTN_UHF.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(lblALTN_VHF.Text, fntType, sbBlack, x8, line + x2)
        canCard.DrawString(lblAltnElv.Text, fntType, sbBlack, x9, line + x2)
        canCard.DrawString(lblAltnRWY.Text, fntType, sbBlack, x10, line + x2)
        canCard.DrawString(lblAltnILS.Text, fntType, sbBlack, x11, line + x2)
        canCard.DrawString(lblTanks.Text, fntType, sbBlack, x13, line + x2)
        canCard.DrawString(txtMSL.Text, fntType, sbBlack, x19, line + x2)
        canCard.DrawString(lblSolderaClimb.Text, fntType, sbBlack, x21, line + x2)
        canCard.DrawString(txtBingo.Text, fntType, sbBlack, x24, line + x2)

        ' line becomes 195, so the targets are drawn at 199. The primary target sits at x14 (926)
        ' and the secondary at x21 (1350), the same two columns later used for the DMPI and
        ' lat/long lines.
        line = line + 30
        canCard.DrawString(txtTGT_Pri.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(txtTGT_Sec.Text, fntType, sbBlack, x21, line + x2)

        line = line + 27
        ' When the matching radio button is checked, the name is prefixed with "* ". Otherwise two
        ' spaces take its place, so marked and unmarked names start from a similar indent.
        If rbnLead.Checked = True Then
            canCard.DrawString("* " & lblLead.Text, fntType, sbBlack, x4, line + x2)
        Else
            canCard.DrawString("  " & lblLead.Text, fntType, sbBlack, x4, line + x2)
        End If
        canCard.DrawString(txtLead_IDM.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(txtLead_TCN.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(txtLead_TO.Text, fntType, sbBlack, x8, line + x2)
        canCard.DrawString(txtLead_Lnd.Text, fntType, sbBlack, x9, line + x2)
        canCard.DrawString(txtLead_Lsr.Text, fntType, sbBlack, x10, line + x2)
        ' The DMPI pair shares the lead row (y 226), and the lat/long pair below shares the wing
        ' row (y 253).
        canCard.DrawString(txtDMPI_Pri.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(txtDMPI_Sec.Text, fntType, sbBlack, x21, line + x2)

        line = line + 27
        If rbnWing.Checked = True Then
            canCard.DrawString("* " & lblWing1.Text, fntType, sbBlack, x4, line + x2)
        Else
            canCard.DrawString("  " & lblWing1.Text, fntType, sbBlack, x4, line + x2)
        End If
        canCard.DrawString(txtWing1_IDM.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(txtWing1_TCN.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(txtWing1_TO.Text, fntType, sbBlack, x8, line + x2)
        canCard.DrawString(txtWing1_Lnd.Text, fntType, sbBlack, x9, line + x2)
        canCard.DrawString(txtWing1_Lsr.Text, fntType, sbBlack, x10, line + x2)
        canCard.DrawString(txtLatLong_Pri.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(txtLatLong_Sec.Text, fntType, sbBlack, x21, line + x2)

        ' line becomes 279. Most element fields are drawn 3 pixels higher than usual, at 279 - 3 +
        ' 4 = 280, while txtElement_lsr stays at 283. The txtEws values use line + 2 = 281.
        line = line + 30
        If rbnElmLead.Checked = True Then
            canCard.DrawString("* " & lblElement.Text, fntType, sbBlack, x4, line - 3 + x2)
        Else
            canCard.DrawString("  " & lblElement.Text, fntType, sbBlack, x4, line - 3 + x2)
        End If
        canCard.DrawString(txtElement_IDM.Text, fntType, sbBlack, x6, line - 3 + x2)
        canCard.DrawString(txtElement_TCN.Text, fntType, sbBlack, x7, line - 3 + x2)
        canCard.DrawString(txtElement_TO.Text, fntType, sbBlack, x8, line - 3 + x2)
        canCard.DrawString(txtElement_Lnd.Text, fntType, sbBlack, x9, line - 3 + x2)
        canCard.DrawString(txtElement_lsr.Text, fntType, sbBlack, x10, line + x2)
        ' y9 to y14 set the horizontal position here, spreading the six txtEws values across the
        ' right side of the element row at 946, 1046, 1156, 1262, 1370 and 1500.
        canCard.DrawString(txtEws1.Text, fntType, sbBlack, y9, line + 2)
        canCard.DrawString(txtEws2.Text, fntType, sbBlack, y10, line + 2)
        canCard.DrawString(txtEws3.Text, fntType, sbBlack, y11, line + 2)
        canCard.DrawString(txtEws4.Text, fntType, sbBlack, y12, line + 2)
        canCard.DrawString(txtEws5.Text, fntType, sbBlack, y13, line + 2)
        canCard.DrawString(txtEws6.Text, fntType, sbBlack, y14, line + 2)

        line = line + 27
        If rbnElmWing.Checked = True Then
            canCard.DrawString("* " & lblWing4.Text, fntType, sbBlack, x4, line - 3 + x2)
        Else
            canCard.DrawString("  " & lblWing4.Text, fntType, sbBlack, x4, line - 3 + x2)
        End If
        canCard.DrawString(txtWing4_IDM.Text, fntType, sbBlack, x6, line - 3 + x2)
        canCard.DrawString(txtWing4_TCN.Text, fntType, sbBlack, x7, line - 3 + x2)
        canCard.DrawString(txtWing4_TO.Text, fntType, sbBlack, x8, line - 3 + x2)
        canCard.DrawString(txtWing4_Lnd.Text, fntType, sbBlack, x9, line - 3 + x2)
        ' As on the element row, txtWing4_Lsr is the only flight field on this row not raised by 3
        ' pixels (310 against 307).
        canCard.DrawString(txtWing4_Lsr.Text, fntType, sbBlack, x10, line + x2)

        ' The submode fields are drawn at line + 12 = 318, 8 pixels below the fuse and pair fields
        ' of the same row (310). This places them between this row and the arm delay row at 337.
        canCard.DrawString(txtWpn_SubMode1.Text, fntType, sbBlack, a1, line + x2 + 8)
        canCard.DrawString(txtWpn_Fuse1.Text, fntType, sbBlack, x16, line + x2)
        canCard.DrawString(txtWpn_SGLPAIR1.Text, fntType, sbBlack, x18, line + x2)
        canCard.DrawString(txtWpn_SubMode2.Text, fntType, sbBlack, a2, line + x2 + 8)
        canCard.DrawString(txtWpn_Fuse2.Text, fntType, sbBlack, x22, line + x2)
        canCard.DrawString(txtWpn_SGLPAIR2.Text, fntType, sbBlack, x25, line + x2)

        ' line becomes 333 (text at 337). The ripple values are shifted 14 pixels right of their
        ' columns: x18 + 14 = 1198 and x25 + 14 = 1556.
        line = line + 27
        canCard.DrawString(txtWpn_ArmDly1.Text, fntType, sbBlack, x16, line + x2)
        canCard.DrawString(txtWpn_Ripple1.Text, fntType, sbBlack, x18 + 14, line + x2)
        canCard.DrawString(txtWpn_ArmDly2.Text, fntType, sbBlack, x22, line + x2)
        canCard.DrawString(txtWpn_Ripple2.Text, fntType, sbBlack, x25 + 14, line + x2)

        ' This 2-pixel step places lblPackage2 at 339, on the left at x4, beside the arm delay
        ' row. The next step of 28 brings the total to 30, so callsign row 1 still lands at 363 +
        ' 4 = 367.
        line = line + 2
        canCard.DrawString(lblPackage2.Text, fntType, sbBlack, x4, line + x2)

        line = line + 28
        ' The package callsign rows are numbered 1 to 5, with a "* " prefix on the checked one.
        ' They start at x3 (28), further left than the flight rows at x4.
        If rbnCallsign1.Checked = True Then
            canCard.DrawString("* 1: " & rbnCallsign1.Text, fntType, sbBlack, x3, line + x2)
        Else
            canCard.DrawString("  1: " & rbnCallsign1.Text, fntType, sbBlack, x3, line + x2)
        End If
        canCard.DrawString(lblAC1.Text, fntType, sbBlack, x5, line + x2)
        canCard.DrawString(txtC1_UHF.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(txtC1_VHF.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(txtIDM_1.Text, fntType, sbBlack, x8, line + x2)
        canCard.DrawString(txtTCN_1.Text, fntType, sbBlack, x9, line + x2)
        canCard.DrawString(lblP_Task1.Text, fntType, sbBlack, x10, line + x2)
        canCard.DrawString(txtWpn_BA1.Text, fntType, sbBlack, x16, line + x2)
        ' The spacing fields sit 10 pixels right of their columns (1194 and 1562), while the
        ' ripple values above use 14.
        canCard.DrawString(txtWpn_Space1.Text, fntType, sbBlack, x18 + 10, line + x2)
        canCard.DrawString(txtWpn_BA2.Text, fntType, sbBlack, x22, line + x2)
        canCard.DrawString(txtWpn_Space2.Text, fntType, sbBlack, x25 + 10, line + x2)

        line = line + 27
        If rbnCallsign2.Checked = True Then
            canCard.DrawString("* 2: " & rbnCallsign2.Text, fntType, sbBlack, x3, line + x2)
        Else
            canCard.DrawString("  2: " & rbnCallsign2.Text, fntType, sbBlack, x3, line + x2)
        End If
        canCard.DrawString(lblAC2.Text, fntType, sbBlack, x5, line + x2)
        canCard.DrawString(txtC2_UHF.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(txtC2_VHF.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(txtIDM_2.Text, fntType, sbBlack, x8, line + x2)
        canCard.DrawString(txtTCN_2.Text, fntType, sbBlack, x9, line + x2)
        canCard.DrawString(lblP_Task2.Text, fntType, sbBlack, x10, line + x2)
        ' The release angles are shifted 14 pixels right, to 1068 and 1432. The laser LST codes
        ' use the plain x18 and x25 columns.
        canCard.DrawString(txtWpn_RelAngle1.Text, fntType, sbBlack, x16 + 14, line + x2)
        canCard.DrawString(txtLaserLST1.Text, fntType, sbBlack, x18, line + x2)
        canCard.DrawString(txtWpn_RelAngle2.Text, fntType, sbBlack, x22 + 14, line + x2)
        canCard.DrawString(txtLaserLST2.Text, fntType, sbBlack, x25, line + x2)

        ' line becomes 420. The name, aircraft, IDM, TCN and task are drawn at 421, the UHF and
        ' VHF at 424, and txtWpn_AttackType at line + 2 = 422 in column x12 (850).
        line = line + 30
        If rbnCallsign3.Checked = True Then
            canCard.DrawString("* 3: " & rbnCallsign3.Text, fntType, sbBlack, x3, line - 3 + x2)
        Else
            canCard.DrawString("  3: " & rbnCallsign3.Text, fntType, sbBlack, x3, line - 3 + x2)
        End If
        canCard.DrawString(lblAC3.Text, fntType, sbBlack, x5, line - 3 + x2)
        canCard.DrawString(txtC3_UHF.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(txtC3_VHF.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(txtIDM_3.Text, fntType, sbBlack, x8, line - 3 + x2)
        canCard.DrawString(txtTCN_3.Text, fntType, sbBlack, x9, line - 3 + x2)
        canCard.DrawString(lblP_Task3.Text, fntType, sbBlack, x10, line - 3 + x2)
        canCard.DrawString(txtWpn_AttackType.Text, fntType, sbBlack, x12, line + 2)
        ' lblPullHdg is drawn at x23 (1440) on the raised 421 line, while lblVipVrp sits at x14 on
        ' the plain 424 line.
        canCard.DrawString(lblPullHdg.Text, fntType, sbBlack, x23, line - 3 + x2)
        canCard.DrawString(lblVipVrp.Text, fntType, sbBlack, x14, line + x2)

        line = line + 27
        If rbnCallsign4.Checked = True Then
            canCard.DrawString("* 4: " & rbnCallsign4.Text, fntType, sbBlack, x3, line - 3 + x2)
        Else
            canCard.DrawString("  4: " & rbnCallsign4.Text, fntType, sbBlack, x3, line - 3 + x2)
        End If
        canCard.DrawString(lblAC4.Text, fntType, sbBlack, x5, line - 3 + x2)
        canCard.DrawString(txtC4_UHF.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(txtC4_VHF.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(txtIDM_4.Text, fntType, sbBlack, x8, line - 3 + x2)
        canCard.DrawString(txtTCN_4.Text, fntType, sbBlack, x9, line - 3 + x2)
        canCard.DrawString(lblP_Task4.Text, fntType, sbBlack, x10, line - 3 + x2)
        ' The bearing row (451), range row (478) and elevation row (505) all use columns x14, x17,
        ' x19, x20 and x23. Together they form a 3 by 5 grid: VIP, OA1, OA2 and PUP, followed by
        ' climb, DA and turn.
        canCard.DrawString(lblVIPbrg.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(lblOA1brg.Text, fntType, sbBlack, x17, line + x2)
        canCard.DrawString(lblOA2brg.Text, fntType, sbBlack, x19, line + x2)
        canCard.DrawString(lblPUPbrg.Text, fntType, sbBlack, x20, line + x2)
        canCard.DrawString(lblClimb.Text, fntType, sbBlack, x23, line + x2)

        line = line + 27
        If rbnCallsign5.Checked = True Then
            canCard.DrawString("* 5: " & rbnCallsign5.Text, fntType, sbBlack, x3, line - 3 + x2)
        Else
            canCard.DrawString("  5: " & rbnCallsign5.Text, fntType, sbBlack, x3, line - 3 + x2)
        End If
        canCard.DrawString(lblAC5.Text, fntType, sbBlack, x5, line - 3 + x2)
        canCard.DrawString(txtC5_UHF.Text, fntType, sbBlack, x6, line + x2)
        canCard.DrawString(txtC5_VHF.Text, fntType, sbBlack, x7, line + x2)
        canCard.DrawString(txtIDM_5.Text, fntType, sbBlack, x8, line - 3 + x2)
        canCard.DrawString(txtTCN_5.Text, fntType, sbBlack, x9, line - 3 + x2)
        canCard.DrawString(lblP_Task5.Text, fntType, sbBlack, x10, line - 3 + x2)
        canCard.DrawString(lblVIPrng.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(lblOA1rng.Text, fntType, sbBlack, x17, line + x2)
        canCard.DrawString(lblOA2rng.Text, fntType, sbBlack, x19, line + x2)
        canCard.DrawString(lblPUPrng.Text, fntType, sbBlack, x20, line + x2)
        canCard.DrawString(lblDA.Text, fntType, sbBlack, x23, line + x2)

        line = line + 30
        ' When blnSwingFlpn is True, "Swing" is drawn at x11 + 10 = 720; otherwise "Formation" is
        ' drawn at 710. Both sit at line + 1 = 505.
        If blnSwingFlpn = True Then
            canCard.DrawString("Swing", fntType, sbBlack, x11 + 10, line + 1)
        Else
            canCard.DrawString("Formation", fntType, sbBlack, x11, line + 1)
        End If
        canCard.DrawString(lblVIPelv.Text, fntType, sbBlack, x14, line - 3 + x2)
        canCard.DrawString(lblOA1elv.Text, fntType, sbBlack, x17, line - 3 + x2)
        canCard.DrawString(lblOA2elv.Text, fntType, sbBlack, x19, line - 3 + x2)
        canCard.DrawString(lblPUPelv.Text, fntType, sbBlack, x20, line - 3 + x2)
        canCard.DrawString(lblTurn.Text, fntType, sbBlack, x23, line - 3 + x2)

        ' The action table starts here with 24 rows, from y 535 down to 1171. Each row uses
        ' columns y1 to y8, and the TOS column is at y2 + x1 = 197.
        line = line + 27
        canCard.DrawString(lblAction1.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS1.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg1.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist1.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias1.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt1.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel1.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation1.Text, fntType, sbBlack, y8, line + x2)
        ' The first two action rows also carry the ingress, release and attack values on the
        ' right, in columns x14, x19 and x23.
        canCard.DrawString(lblIngrHgt.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(lblRelHgt.Text, fntType, sbBlack, x19, line + x2)
        canCard.DrawString(lblAttHed.Text, fntType, sbBlack, x23, line + x2)

        line = line + 27
        canCard.DrawString(lblAction2.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS2.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg2.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist2.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias2.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt2.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel2.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation2.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(lblIngrSpd.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(lblRelSpd.Text, fntType, sbBlack, x19, line + x2)
        canCard.DrawString(lblTGTHUD.Text, fntType, sbBlack, x23, line + x2)

        line = line + 27
        canCard.DrawString(lblAction3.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS3.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg3.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist3.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias3.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt3.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel3.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation3.Text, fntType, sbBlack, y8, line + x2)

        line = line + 27
        canCard.DrawString(lblAction4.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS4.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg4.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist4.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias4.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt4.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel4.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation4.Text, fntType, sbBlack, y8, line + x2)

        ' The first tanker line is drawn at line + 3 + 4 = 619, 3 pixels below its action row
        ' (616). The UHF and location fields use x19 - 8 = 1192 and x20 - 12 = 1268. The second
        ' tanker, AWACS, JSTAR and FAC lines repeat these columns one row apart, without the
        ' 3-pixel drop.
        canCard.DrawString(txtTanker1.Text, fntType, sbBlack, x14, line + 3 + x2)
        canCard.DrawString(txtTanker1_TCN.Text, fntType, sbBlack, x17, line + 3 + x2)
        canCard.DrawString(txtTanker1_UHF.Text, fntType, sbBlack, x19 - 8, line + 3 + x2)
        canCard.DrawString(txtTanker1_Loc.Text, fntType, sbBlack, x20 - 12, line + 3 + x2)
        canCard.DrawString(txtTanker1_Notes.Text, fntType, sbBlack, x21, line + 3 + x2)

        line = line + 30
        canCard.DrawString(lblAction5.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS5.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg5.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist5.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias5.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt5.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel5.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation5.Text, fntType, sbBlack, y8, line + x2)

        ' line is 642 here, so the second tanker line is drawn at 646, in step with action row 5.
        canCard.DrawString(txtTanker2.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(txtTanker2_TCN.Text, fntType, sbBlack, x17, line + x2)
        canCard.DrawString(txtTanker2_UHF.Text, fntType, sbBlack, x19 - 8, line + x2)
        canCard.DrawString(txtTanker2_Loc.Text, fntType, sbBlack, x20 - 12, line + x2)
        canCard.DrawString(txtTanker2_Notes.Text, fntType, sbBlack, x21, line + x2)

        line = line + 27
        canCard.DrawString(lblAction6.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS6.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg6.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist6.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias6.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt6.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel6.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation6.Text, fntType, sbBlack, y8, line + x2)

        canCard.DrawString(txtAWACS.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(txtAWACS_TCN.Text, fntType, sbBlack, x17, line + x2)
        canCard.DrawString(txtAWACS_UHF.Text, fntType, sbBlack, x19 - 8, line + x2)
        canCard.DrawString(txtAWACS_Loc.Text, fntType, sbBlack, x20 - 12, line + x2)
        canCard.DrawString(txtAWACS_Notes.Text, fntType, sbBlack, x21, line + x2)

        line = line + 27
        canCard.DrawString(lblAction7.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS7.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg7.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist7.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias7.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt7.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel7.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation7.Text, fntType, sbBlack, y8, line + x2)

        canCard.DrawString(txtJSTAR.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(txtJSTAR_TCN.Text, fntType, sbBlack, x17, line + x2)
        canCard.DrawString(txtJSTAR_UHF.Text, fntType, sbBlack, x19 - 8, line + x2)
        canCard.DrawString(txtJSTAR_Loc.Text, fntType, sbBlack, x20 - 12, line + x2)
        canCard.DrawString(txtJSTAR_Notes.Text, fntType, sbBlack, x21, line + x2)

        line = line + 27
        canCard.DrawString(lblAction8.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS8.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg8.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist8.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias8.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt8.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel8.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation8.Text, fntType, sbBlack, y8, line + x2)

        canCard.DrawString(txtFAC.Text, fntType, sbBlack, x14, line + x2)
        canCard.DrawString(txtFAC_TCN.Text, fntType, sbBlack, x17, line + x2)
        canCard.DrawString(txtFAC_UHF.Text, fntType, sbBlack, x19 - 8, line + x2)
        canCard.DrawString(txtFAC_Loc.Text, fntType, sbBlack, x20 - 12, line + x2)
        canCard.DrawString(txtFAC_Notes.Text, fntType, sbBlack, x21, line + x2)

        ' line becomes 753, which is the row after the FAC line, so action row 9 has no right-side
        ' fields.
        line = line + 30
        canCard.DrawString(lblAction9.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS9.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg9.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist9.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias9.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt9.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel9.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation9.Text, fntType, sbBlack, y8, line + x2)

        line = line + 27
        canCard.DrawString(lblAction10.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS10.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg10.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist10.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias10.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt10.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel10.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation10.Text, fntType, sbBlack, y8, line + x2)
        ' The four class rows start on action row 10. Their vertical nudge grows by row: row 1 is
        ' at 784, row 2 adds 1 (812), row 3 adds 2 (840), and row 4 drops back to plain line + 4
        ' at 868.
        canCard.DrawString(txtClass1.Text, fntType, sbBlack, x20 - 12, line + x2)
        canCard.DrawString(txtMtr1.Text, fntType, sbBlack, a3, line + x2)
        canCard.DrawString(txtFr1.Text, fntType, sbBlack, a4, line + x2)
        canCard.DrawString(txtMar1.Text, fntType, sbBlack, a5, line + x2)
        canCard.DrawString(txtDr1.Text, fntType, sbBlack, a6, line + x2)
        canCard.DrawString(txtDor1.Text, fntType, sbBlack, a7, line + x2)

        line = line + 27
        canCard.DrawString(lblAction11.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS11.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg11.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist11.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias11.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt11.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel11.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation11.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtClass2.Text, fntType, sbBlack, x20 - 12, line + x2 + 1)
        canCard.DrawString(txtMtr2.Text, fntType, sbBlack, a3, line + x2 + 1)
        canCard.DrawString(txtFr2.Text, fntType, sbBlack, a4, line + x2 + 1)
        canCard.DrawString(txtMar2.Text, fntType, sbBlack, a5, line + x2 + 1)
        canCard.DrawString(txtDr2.Text, fntType, sbBlack, a6, line + x2 + 1)
        canCard.DrawString(txtDor2.Text, fntType, sbBlack, a7, line + x2 + 1)

        line = line + 27
        canCard.DrawString(lblAction12.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS12.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg12.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist12.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias12.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt12.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel12.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation12.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtClass3.Text, fntType, sbBlack, x20 - 12, line + x2 + 2)
        canCard.DrawString(txtMtr3.Text, fntType, sbBlack, a3, line + x2 + 2)
        canCard.DrawString(txtFr3.Text, fntType, sbBlack, a4, line + x2 + 2)
        canCard.DrawString(txtMar3.Text, fntType, sbBlack, a5, line + x2 + 2)
        canCard.DrawString(txtDr3.Text, fntType, sbBlack, a6, line + x2 + 2)
        canCard.DrawString(txtDor3.Text, fntType, sbBlack, a7, line + x2 + 2)

        line = line + 30
        canCard.DrawString(lblAction13.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS13.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg13.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist13.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias13.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt13.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel13.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation13.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtClass4.Text, fntType, sbBlack, x20 - 12, line + x2)
        canCard.DrawString(txtMtr4.Text, fntType, sbBlack, a3, line + x2)
        canCard.DrawString(txtFr4.Text, fntType, sbBlack, a4, line + x2)
        canCard.DrawString(txtMar4.Text, fntType, sbBlack, a5, line + x2)
        canCard.DrawString(txtDr4.Text, fntType, sbBlack, a6, line + x2)
        canCard.DrawString(txtDor4.Text, fntType, sbBlack, a7, line + x2)

        line = line + 27
        canCard.DrawString(lblAction14.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS14.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg14.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist14.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias14.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt14.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel14.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation14.Text, fntType, sbBlack, y8, line + x2)

        line = line + 27
        canCard.DrawString(lblAction15.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS15.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg15.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist15.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias15.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt15.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel15.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation15.Text, fntType, sbBlack, y8, line + x2)
        ' Action rows 15 to 19 each carry one txtRoe line at line_left, and rows 20 to 24 each
        ' carry one txtExtra line.
        canCard.DrawString(txtRoe1.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 27
        canCard.DrawString(lblAction16.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS16.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg16.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist16.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias16.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt16.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel16.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation16.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtRoe2.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 30
        canCard.DrawString(lblAction17.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS17.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg17.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist17.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias17.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt17.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel17.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation17.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtRoe3.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 27
        canCard.DrawString(lblAction18.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS18.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg18.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist18.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias18.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt18.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel18.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation18.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtRoe4.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 27
        canCard.DrawString(lblAction19.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS19.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg19.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist19.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias19.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt19.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel19.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation19.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtRoe5.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 27
        canCard.DrawString(lblAction20.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS20.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg20.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist20.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias20.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt20.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel20.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation20.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtExtra1.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 30
        canCard.DrawString(lblAction21.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS21.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg21.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist21.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias21.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt21.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel21.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation21.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtExtra2.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 27
        canCard.DrawString(lblAction22.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS22.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg22.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist22.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias22.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt22.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel22.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation22.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtExtra3.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 27
        canCard.DrawString(lblAction23.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS23.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg23.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist23.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias23.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt23.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel23.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation23.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtExtra4.Text, fntType, sbBlack, line_left, line + x2)

        line = line + 27
        canCard.DrawString(lblAction24.Text, fntType, sbBlack, y1, line + x2)
        canCard.DrawString(lblTOS24.Text, fntType, sbBlack, y2 + x1, line + x2)
        canCard.DrawString(lblHdg24.Text, fntType, sbBlack, y3, line + x2)
        canCard.DrawString(lblDist24.Text, fntType, sbBlack, y4, line + x2)
        canCard.DrawString(txtKias24.Text, fntType, sbBlack, y5, line + x2)
        canCard.DrawString(lblAlt24.Text, fntType, sbBlack, y6, line + x2)
        canCard.DrawString(txtFuel24.Text, fntType, sbBlack, y7, line + x2)
        canCard.DrawString(txtFormation24.Text, fntType, sbBlack, y8, line + x2)
        canCard.DrawString(txtExtra5.Text, fntType, sbBlack, line_left, line + x2)

        ' Starting at Nothing means any profile not matched below leaves the inset out of the
        ' card.
        Dim imgTOS As Bitmap = Nothing

        ' strProfile is compared with the listed strings. "PopUp", "HADB" and "TOSS" take the
        ' picture from the matching control's Draw(True), while "None" and "Else" use
        ' fclsMain.CreateSaveMap.
        Select Case fclsMain.cntDTC.strProfile
            Case "None"
                imgTOS = fclsMain.CreateSaveMap()
            Case "PopUp"
                imgTOS = fclsMain.cntPopUp.Draw(True)
            Case "HADB"
                imgTOS = fclsMain.cntHADB.Draw(True)
            Case "TOSS"
                imgTOS = fclsMain.cntTOSS.Draw(True)
            Case "Else"
                imgTOS = fclsMain.CreateSaveMap()
        End Select

        ' The inset is added only when one of the cases above produced an image.
        If imgTOS IsNot Nothing Then
            ' The scale factor makes the inset exactly 444 pixels tall, keeping its aspect ratio.
            ' For example, a 1000 × 888 image gives 444 / 888 = 0.5. The division is floating
            ' point, so the factor is not truncated to an integer.
            Dim fltScaling As Single = CSng(444 / imgTOS.Height)
            ' Continuing the example, CInt(1000 * 0.5) = 500 and CInt(888 * 0.5) = 444, giving a
            ' new 500 × 444 bitmap. CInt rounds to the nearest integer, so odd sizes can differ
            ' from the exact product by up to half a pixel.
            Dim imgTOS_sm As New Bitmap(CInt(imgTOS.Width * fltScaling), CInt(imgTOS.Height * fltScaling))
            Dim canTOS_sm As Graphics = Graphics.FromImage(imgTOS_sm)
            ' The source is stretched one pixel wider and taller than the target, so it covers the
            ' full right and bottom edges of the small bitmap. The extra pixel falls outside the
            ' bitmap and is clipped.
            canTOS_sm.DrawImage(imgTOS, 0, 0, (imgTOS_sm.Width + 1), (imgTOS_sm.Height + 1))
            ' The inset's top-left corner is at (818, 755), so its bottom edge is at 755 + 444 =
            ' 1199. It is drawn after all the text, so it paints over any text that lies inside
            ' that rectangle.
            canCard.DrawImage(imgTOS_sm, 818, 755)
            imgTOS_sm.Dispose()
            canTOS_sm.Dispose()
            ' The image returned by the profile call is disposed here. That image must not be one
            ' the called control or fclsMain keeps using afterwards.
            imgTOS.Dispose()
        End If

        ' The Graphics object, font and brushes are released before returning. imgCard is not
        ' disposed because it is the result.
        canCard.Dispose()
        fntType.Dispose()
        sbBlack.Dispose()
        sbRed.Dispose()

        ' The caller receives the only reference to this new bitmap and is responsible for
        ' disposing it.
        Return imgCard
    End Function

End Class
