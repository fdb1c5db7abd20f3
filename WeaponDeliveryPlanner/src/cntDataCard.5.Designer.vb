Partial Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDataCard))
        Me.lblDepILS.Text = "DepI"
        Me.lblDepILS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblArrILS.BackColor = System.Drawing.Color.White
        Me.lblArrILS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrILS.Location = New System.Drawing.Point(400, 79)
        Me.lblArrILS.Name = "lblArrILS"
        Me.lblArrILS.Size = New System.Drawing.Size(41, 13)
        Me.lblArrILS.TabIndex = 256
        Me.lblArrILS.Text = "ArrI"
        Me.lblArrILS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblP_Task5.BackColor = System.Drawing.Color.Transparent
        Me.lblP_Task5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP_Task5.Location = New System.Drawing.Point(356, 268)
        Me.lblP_Task5.Name = "lblP_Task5"
        Me.lblP_Task5.Size = New System.Drawing.Size(100, 12)
        Me.lblP_Task5.TabIndex = 145
        Me.lblP_Task5.Text = "T5"
        Me.lblAtis2.BackColor = System.Drawing.Color.Transparent
        Me.lblAtis2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtis2.Location = New System.Drawing.Point(59, 31)
        Me.lblAtis2.Name = "lblAtis2"
        Me.lblAtis2.Size = New System.Drawing.Size(410, 12)
        Me.lblAtis2.TabIndex = 456
        Me.lblAtis2.Text = "lblAtis2"
        Me.lblAtis1.BackColor = System.Drawing.Color.Transparent
        Me.lblAtis1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtis1.Location = New System.Drawing.Point(59, 16)
        Me.lblAtis1.Name = "lblAtis1"
        Me.lblAtis1.Size = New System.Drawing.Size(410, 12)
        Me.lblAtis1.TabIndex = 96
        Me.lblAtis1.Text = "lblAtis1"
        Me.lblAA.BackColor = System.Drawing.Color.Transparent
        Me.lblAA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAA.Location = New System.Drawing.Point(500, 47)
        Me.lblAA.Name = "lblAA"
        Me.lblAA.Size = New System.Drawing.Size(159, 12)
        Me.lblAA.TabIndex = 209
        Me.lblAA.Text = "AA"
        Me.lblAG.BackColor = System.Drawing.Color.Transparent
        Me.lblAG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAG.Location = New System.Drawing.Point(500, 63)
        Me.lblAG.Name = "lblAG"
        Me.lblAG.Size = New System.Drawing.Size(159, 12)
        Me.lblAG.TabIndex = 210
        Me.lblAG.Text = "AG"
        Me.lblECM.BackColor = System.Drawing.Color.White
        Me.lblECM.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblECM.Location = New System.Drawing.Point(501, 79)
        Me.lblECM.Name = "lblECM"
        Me.lblECM.Size = New System.Drawing.Size(116, 12)
        Me.lblECM.TabIndex = 202
        Me.lblECM.Text = "ECM"
        Me.lblAltnRWY.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblAltnRWY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltnRWY.Location = New System.Drawing.Point(356, 94)
        Me.lblAltnRWY.Name = "lblAltnRWY"
        Me.lblAltnRWY.Size = New System.Drawing.Size(41, 13)
        Me.lblAltnRWY.TabIndex = 257
        Me.lblAltnRWY.Text = "AltnR"
        Me.lblAltnRWY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAltnILS.BackColor = System.Drawing.Color.White
        Me.lblAltnILS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltnILS.Location = New System.Drawing.Point(400, 94)
        Me.lblAltnILS.Name = "lblAltnILS"
        Me.lblAltnILS.Size = New System.Drawing.Size(41, 13)
        Me.lblAltnILS.TabIndex = 258
        Me.lblAltnILS.Text = "AltnI"
        Me.lblAltnILS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLaserCode1
        '
        Me.txtLaserCode1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLaserCode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLaserCode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaserCode1.Location = New System.Drawing.Point(509, 220)
        Me.txtLaserCode1.Name = "txtLaserCode1"
        Me.txtLaserCode1.Size = New System.Drawing.Size(30, 13)
        Me.txtLaserCode1.TabIndex = 543
        '
        'txtLaserLST1
        '
        Me.txtLaserLST1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLaserLST1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLaserLST1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaserLST1.Location = New System.Drawing.Point(667, 220)
        Me.txtLaserLST1.Name = "txtLaserLST1"
        Me.txtLaserLST1.Size = New System.Drawing.Size(27, 13)
        Me.txtLaserLST1.TabIndex = 544
        Me.txtLaserLST1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtWpn_ArmDly1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_ArmDly1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_ArmDly1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_ArmDly1.Location = New System.Drawing.Point(593, 189)
        Me.txtWpn_ArmDly1.Name = "txtWpn_ArmDly1"
        Me.txtWpn_ArmDly1.Size = New System.Drawing.Size(29, 13)
        Me.txtWpn_ArmDly1.TabIndex = 351
        Me.txtWpn_ArmDly1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtWpn_BA1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_BA1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_BA1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_BA1.Location = New System.Drawing.Point(593, 204)
        Me.txtWpn_BA1.Name = "txtWpn_BA1"
        Me.txtWpn_BA1.Size = New System.Drawing.Size(29, 13)
        Me.txtWpn_BA1.TabIndex = 352
        Me.txtWpn_BA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtWpn_Ripple1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_Ripple1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_Ripple1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_Ripple1.Location = New System.Drawing.Point(667, 189)
        Me.txtWpn_Ripple1.Name = "txtWpn_Ripple1"
        Me.txtWpn_Ripple1.Size = New System.Drawing.Size(27, 13)
        Me.txtWpn_Ripple1.TabIndex = 362
        Me.txtWpn_Ripple1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblPullHdg.BackColor = System.Drawing.Color.White
        Me.lblPullHdg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPullHdg.Location = New System.Drawing.Point(808, 236)
        Me.lblPullHdg.Name = "lblPullHdg"
        Me.lblPullHdg.Size = New System.Drawing.Size(88, 12)
        Me.lblPullHdg.TabIndex = 455
        Me.lblPullHdg.Text = "lblPullHdg"
        Me.lblPullHdg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTGTHUD.BackColor = System.Drawing.Color.White
        Me.lblTGTHUD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTGTHUD.Location = New System.Drawing.Point(809, 315)
        Me.lblTGTHUD.Name = "lblTGTHUD"
        Me.lblTGTHUD.Size = New System.Drawing.Size(88, 12)
        Me.lblTGTHUD.TabIndex = 231
        Me.lblTGTHUD.Text = "lblTGTHUD"
        Me.lblTGTHUD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTurn.BackColor = System.Drawing.Color.White
        Me.lblTurn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurn.Location = New System.Drawing.Point(809, 283)
        Me.lblTurn.Name = "lblTurn"
        Me.lblTurn.Size = New System.Drawing.Size(88, 12)
        Me.lblTurn.TabIndex = 230
        Me.lblTurn.Text = "lblTurn"
        Me.lblTurn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblClimb.BackColor = System.Drawing.Color.White
        Me.lblClimb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClimb.Location = New System.Drawing.Point(809, 252)
        Me.lblClimb.Name = "lblClimb"
        Me.lblClimb.Size = New System.Drawing.Size(88, 12)
        Me.lblClimb.TabIndex = 229
        Me.lblClimb.Text = "lblClimb"
        Me.lblClimb.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDA.BackColor = System.Drawing.Color.White
        Me.lblDA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDA.Location = New System.Drawing.Point(809, 268)
        Me.lblDA.Name = "lblDA"
        Me.lblDA.Size = New System.Drawing.Size(88, 12)
        Me.lblDA.TabIndex = 228
        Me.lblDA.Text = "lblDA"
        Me.lblDA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAttHed.BackColor = System.Drawing.Color.White
        Me.lblAttHed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttHed.Location = New System.Drawing.Point(809, 299)
        Me.lblAttHed.Name = "lblAttHed"
        Me.lblAttHed.Size = New System.Drawing.Size(88, 12)
        Me.lblAttHed.TabIndex = 227
        Me.lblAttHed.Text = "lblAttHed"
        Me.lblAttHed.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPopUp.Location = New System.Drawing.Point(473, 236)
        Me.btnPopUp.Name = "btnPopUp"
        Me.btnPopUp.Size = New System.Drawing.Size(46, 22)
        Me.btnPopUp.TabIndex = 449
        Me.btnPopUp.Text = "PopUp"
        Me.btnPopUp.UseVisualStyleBackColor = True
        '
        'txtWpn_AttackType
        '
        Me.txtWpn_AttackType.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_AttackType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_AttackType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_AttackType.Location = New System.Drawing.Point(474, 236)
        Me.txtWpn_AttackType.Name = "txtWpn_AttackType"
        Me.txtWpn_AttackType.Size = New System.Drawing.Size(43, 13)
        Me.txtWpn_AttackType.TabIndex = 344
        Me.txtWpn_AttackType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLatLong_Pri
        '
        Me.txtLatLong_Pri.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLatLong_Pri.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLatLong_Pri.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLatLong_Pri.Location = New System.Drawing.Point(519, 142)
        Me.txtLatLong_Pri.Name = "txtLatLong_Pri"
        Me.txtLatLong_Pri.Size = New System.Drawing.Size(190, 13)
        Me.txtLatLong_Pri.TabIndex = 322
        Me.txtDMPI_Pri.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDMPI_Pri.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDMPI_Pri.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDMPI_Pri.Location = New System.Drawing.Point(519, 126)
        Me.txtDMPI_Pri.Name = "txtDMPI_Pri"
        Me.txtDMPI_Pri.Size = New System.Drawing.Size(190, 13)
        Me.txtDMPI_Pri.TabIndex = 321
        '
        'cboTanker1
        '
        Me.cboTanker1.FormattingEnabled = True
        Me.cboTanker1.Location = New System.Drawing.Point(519, 342)
        Me.cboTanker1.Name = "cboTanker1"
        Me.cboTanker1.Size = New System.Drawing.Size(104, 22)
        Me.cboTanker1.TabIndex = 517
        Me.cboTanker1.Visible = False
        '
        'txtTanker2
        '
        Me.txtTanker2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker2.Location = New System.Drawing.Point(520, 361)
        Me.txtTanker2.Name = "txtTanker2"
        Me.txtTanker2.Size = New System.Drawing.Size(102, 13)
        Me.txtTanker2.TabIndex = 385
        '
        'txtTanker1
        '
        Me.txtTanker1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker1.Location = New System.Drawing.Point(520, 345)
        Me.txtTanker1.Name = "txtTanker1"
        Me.txtTanker1.Size = New System.Drawing.Size(102, 13)
        Me.txtTanker1.TabIndex = 380
        '
        'txtTanker2_TCN
        '
        Me.txtTanker2_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker2_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker2_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker2_TCN.Location = New System.Drawing.Point(625, 361)
        Me.txtTanker2_TCN.Name = "txtTanker2_TCN"
        Me.txtTanker2_TCN.Size = New System.Drawing.Size(40, 13)
        Me.txtTanker2_TCN.TabIndex = 386
        '
        'txtTanker1_TCN
        '
        Me.txtTanker1_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker1_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker1_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker1_TCN.Location = New System.Drawing.Point(625, 345)
        Me.txtTanker1_TCN.Name = "txtTanker1_TCN"
        Me.txtTanker1_TCN.Size = New System.Drawing.Size(40, 13)
        Me.txtTanker1_TCN.TabIndex = 381
        '
        'txtWpn_Fuse1
        '
        Me.txtWpn_Fuse1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_Fuse1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_Fuse1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_Fuse1.Location = New System.Drawing.Point(593, 173)
        Me.txtWpn_Fuse1.Name = "txtWpn_Fuse1"
        Me.txtWpn_Fuse1.Size = New System.Drawing.Size(29, 13)
        Me.txtWpn_Fuse1.TabIndex = 353
        Me.txtWpn_Fuse1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEws1
        '
        Me.txtEws1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtEws1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEws1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEws1.Location = New System.Drawing.Point(534, 157)
        Me.txtEws1.Name = "txtEws1"
        Me.txtEws1.Size = New System.Drawing.Size(40, 13)
        Me.txtEws1.TabIndex = 591
        '
        'txtEws2
        '
        Me.txtEws2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtEws2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEws2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEws2.Location = New System.Drawing.Point(593, 157)
        Me.txtEws2.Name = "txtEws2"
        Me.txtEws2.Size = New System.Drawing.Size(43, 13)
        Me.txtEws2.TabIndex = 592
        '
        'txtEws3
        '
        Me.txtEws3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtEws3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEws3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEws3.Location = New System.Drawing.Point(652, 157)
        Me.txtEws3.Name = "txtEws3"
        Me.txtEws3.Size = New System.Drawing.Size(43, 13)
        Me.txtEws3.TabIndex = 593
        '
        'txtEws4
        '
        Me.txtEws4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtEws4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEws4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEws4.Location = New System.Drawing.Point(713, 157)
        Me.txtEws4.Name = "txtEws4"
        Me.txtEws4.Size = New System.Drawing.Size(43, 13)
        Me.txtEws4.TabIndex = 594
        '
        'txtWpn_SubMode1
        '
        Me.txtWpn_SubMode1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_SubMode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_SubMode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_SubMode1.Location = New System.Drawing.Point(529, 180)
        Me.txtWpn_SubMode1.Name = "txtWpn_SubMode1"
        Me.txtWpn_SubMode1.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_SubMode1.TabIndex = 350
        Me.txtWpn_SubMode1.Text = "CCRP"
        Me.txtWpn_SubMode1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWpn_SGLPAIR1
        '
        Me.txtWpn_SGLPAIR1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_SGLPAIR1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_SGLPAIR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_SGLPAIR1.Location = New System.Drawing.Point(667, 173)
        Me.txtWpn_SGLPAIR1.Name = "txtWpn_SGLPAIR1"
        Me.txtWpn_SGLPAIR1.Size = New System.Drawing.Size(27, 13)
        Me.txtWpn_SGLPAIR1.TabIndex = 361
        Me.txtWpn_SGLPAIR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lblTOSpec.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblTOSpec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOSpec.Location = New System.Drawing.Point(756, 31)
        Me.lblTOSpec.Name = "lblTOSpec"
        Me.lblTOSpec.Size = New System.Drawing.Size(46, 13)
        Me.lblTOSpec.TabIndex = 252
        Me.lblTOSpec.Text = "13 / AB"
        '
        'lblFormation
        '
        Me.lblFormation.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblFormation.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormation.Location = New System.Drawing.Point(399, 283)
        Me.lblFormation.Name = "lblFormation"
        Me.lblFormation.Size = New System.Drawing.Size(43, 13)
        Me.lblFormation.TabIndex = 602
        Me.lblFormation.Text = "Form"
        Me.lblFormation.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtWpn_SubMode2
        '
        Me.txtWpn_SubMode2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_SubMode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_SubMode2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_SubMode2.Location = New System.Drawing.Point(733, 180)
        Me.txtWpn_SubMode2.Name = "txtWpn_SubMode2"
        Me.txtWpn_SubMode2.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_SubMode2.TabIndex = 590
        Me.txtWpn_SubMode2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblIntFuel
        '
        Me.lblIntFuel.BackColor = System.Drawing.Color.White
        Me.lblIntFuel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntFuel.Location = New System.Drawing.Point(852, 31)
        Me.lblIntFuel.Name = "lblIntFuel"
        Me.lblIntFuel.Size = New System.Drawing.Size(46, 12)
        Me.lblIntFuel.TabIndex = 604
        Me.lblIntFuel.Text = "12000"
        '
        'btnGetDTC
        '
        Me.btnGetDTC.Location = New System.Drawing.Point(8, 112)
        Me.btnGetDTC.Name = "btnGetDTC"
        Me.btnGetDTC.Size = New System.Drawing.Size(96, 23)
        Me.btnGetDTC.TabIndex = 6
        Me.btnGetDTC.Text = "Get DTC File"
        Me.btnGetDTC.UseVisualStyleBackColor = True
        '
        'btnChangeToFlight
        '
        Me.btnChangeToFlight.Enabled = False
        Me.btnChangeToFlight.Location = New System.Drawing.Point(8, 277)
        Me.btnChangeToFlight.Name = "btnChangeToFlight"
        Me.btnChangeToFlight.Size = New System.Drawing.Size(96, 23)
        Me.btnChangeToFlight.TabIndex = 10
        Me.btnChangeToFlight.Text = "Enable Change"
        Me.btnChangeToFlight.UseVisualStyleBackColor = True
        Me.btnChangeToFlight.Visible = False
        '
        'btnSaveDTC
        '
        Me.btnSaveDTC.Location = New System.Drawing.Point(8, 135)
        Me.btnSaveDTC.Name = "btnSaveDTC"
        Me.btnSaveDTC.Size = New System.Drawing.Size(96, 23)
        Me.btnSaveDTC.TabIndex = 7
        Me.btnSaveDTC.Text = "Save DTC"
        Me.btnSaveDTC.UseVisualStyleBackColor = True
        '
        'btnLoadDataCard
        '
        Me.btnLoadDataCard.Location = New System.Drawing.Point(8, 306)
        Me.btnLoadDataCard.Name = "btnLoadDataCard"
        Me.btnLoadDataCard.Size = New System.Drawing.Size(96, 23)
        Me.btnLoadDataCard.TabIndex = 11
        Me.btnLoadDataCard.Text = "Load DataCard"
        Me.btnLoadDataCard.UseVisualStyleBackColor = True
        '
        'btnSaveDataCard
        '
        Me.btnSaveDataCard.Location = New System.Drawing.Point(8, 530)
        Me.btnSaveDataCard.Name = "btnSaveDataCard"
        Me.btnSaveDataCard.Size = New System.Drawing.Size(96, 23)
        Me.btnSaveDataCard.TabIndex = 20
        Me.btnSaveDataCard.Text = "Save DataCard"
        Me.btnSaveDataCard.UseVisualStyleBackColor = True
        '
        'chbFuel
        '
        Me.chbFuel.Checked = True
        Me.chbFuel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbFuel.Location = New System.Drawing.Point(10, 492)
        Me.chbFuel.Name = "chbFuel"
        Me.chbFuel.Size = New System.Drawing.Size(101, 18)
        Me.chbFuel.TabIndex = 18
        Me.chbFuel.Text = "Fuel"
        Me.chbFuel.UseVisualStyleBackColor = True
        '
        'chbFormation
        '
        Me.chbFormation.Checked = True
        Me.chbFormation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbFormation.Location = New System.Drawing.Point(10, 509)
        Me.chbFormation.Name = "chbFormation"
        Me.chbFormation.Size = New System.Drawing.Size(101, 18)
        Me.chbFormation.TabIndex = 19
        Me.chbFormation.Text = "Formation"
        Me.chbFormation.UseVisualStyleBackColor = True
        '
        'chbKias
        '
        Me.chbKias.Checked = True
        Me.chbKias.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbKias.Location = New System.Drawing.Point(10, 458)
        Me.chbKias.Name = "chbKias"
        Me.chbKias.Size = New System.Drawing.Size(101, 18)
        Me.chbKias.TabIndex = 16
        Me.chbKias.Text = "GS"
        Me.chbKias.UseVisualStyleBackColor = True
        '
        'lblFlightplan
        '
        Me.lblFlightplan.Location = New System.Drawing.Point(7, 332)
        Me.lblFlightplan.Name = "lblFlightplan"
        Me.lblFlightplan.Size = New System.Drawing.Size(99, 58)
        Me.lblFlightplan.TabIndex = 21
        Me.lblFlightplan.Text = "Check if you want these values loaded while you load a datacard."
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(13, 19)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(70, 12)
        Me.lblTime.TabIndex = 49
        Me.lblTime.Text = "1: 00:00:00"
        Me.grpTime.BackColor = System.Drawing.Color.Transparent
        Me.grpTime.Controls.Add(Me.lblTime)
        Me.grpTime.ForeColor = System.Drawing.Color.Black
        Me.grpTime.Location = New System.Drawing.Point(10, 613)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(96, 40)
        Me.grpTime.TabIndex = 50
        Me.grpTime.TabStop = False
        Me.grpTime.Text = "Current Time"
        '
        'btnATIS
        '
        Me.btnATIS.Location = New System.Drawing.Point(8, 30)
        Me.btnATIS.Name = "btnATIS"
        Me.btnATIS.Size = New System.Drawing.Size(48, 23)
        Me.btnATIS.TabIndex = 3
        Me.btnATIS.Text = "Soldera/Civ"
        Me.btnATIS.UseVisualStyleBackColor = True
        '
        'btnKmSm
        '
        Me.btnKmSm.Location = New System.Drawing.Point(56, 30)
        Me.btnKmSm.Name = "btnKmSm"
        Me.btnKmSm.Size = New System.Drawing.Size(48, 23)
        Me.btnKmSm.TabIndex = 4
        Me.btnKmSm.Text = "M / SM"
        Me.btnKmSm.UseVisualStyleBackColor = True
        Me.btnDatacardLocation.Location = New System.Drawing.Point(8, 559)
        Me.btnDatacardLocation.Name = "btnDatacardLocation"
        Me.btnDatacardLocation.Size = New System.Drawing.Size(96, 23)
        Me.btnDatacardLocation.TabIndex = 21
        Me.btnDatacardLocation.Text = "Cards Directory"
        Me.btnDatacardLocation.UseVisualStyleBackColor = True
        '
        'chbAlt
        '
        Me.chbAlt.Checked = True
        Me.chbAlt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAlt.Location = New System.Drawing.Point(10, 475)
        Me.chbAlt.Name = "chbAlt"
        Me.chbAlt.Size = New System.Drawing.Size(101, 18)
        Me.chbAlt.TabIndex = 17
        Me.chbAlt.Text = "Altitude"
        Me.chbAlt.UseVisualStyleBackColor = True
        '
        'chbDist
        '
        Me.chbDist.Checked = True
        Me.chbDist.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbDist.Location = New System.Drawing.Point(10, 441)
        Me.chbDist.Name = "chbDist"
        Me.chbDist.Size = New System.Drawing.Size(101, 18)
        Me.chbDist.TabIndex = 15
        Me.chbDist.Text = "Distance"
        Me.chbDist.UseVisualStyleBackColor = True
        '
        'chbHdg
        '
        Me.chbHdg.Checked = True
        Me.chbHdg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbHdg.Location = New System.Drawing.Point(10, 424)
        Me.chbHdg.Name = "chbHdg"
        Me.chbHdg.Size = New System.Drawing.Size(101, 18)
        Me.chbHdg.TabIndex = 14
        Me.chbHdg.Text = "Heading"
        Me.chbHdg.UseVisualStyleBackColor = True
        '
        'chbTos
        '
        Me.chbTos.Checked = True
        Me.chbTos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbTos.Location = New System.Drawing.Point(10, 407)
        Me.chbTos.Name = "chbTos"
        Me.chbTos.Size = New System.Drawing.Size(101, 18)
        Me.chbTos.TabIndex = 13
        Me.chbTos.Text = "Time On Station"
        Me.chbTos.UseVisualStyleBackColor = True
        Me.chbAction.Checked = True
        Me.chbAction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAction.Location = New System.Drawing.Point(10, 390)
        Me.chbAction.Name = "chbAction"
        Me.chbAction.Size = New System.Drawing.Size(101, 18)
        Me.chbAction.TabIndex = 12
        Me.chbAction.Text = "Action"
        Me.chbAction.UseVisualStyleBackColor = True
        '
        'lblCallsignIni
        '
        Me.lblCallsignIni.AutoSize = True
        Me.lblCallsignIni.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignIni.Location = New System.Drawing.Point(23, 161)
        Me.lblCallsignIni.Name = "lblCallsignIni"
        Me.lblCallsignIni.Size = New System.Drawing.Size(90, 14)
        Me.lblCallsignIni.TabIndex = 59
        Me.lblCallsignIni.Text = "Callsign.ini saved"
        Me.pnlCallsignGreen.BackColor = System.Drawing.Color.Transparent
        Me.pnlCallsignGreen.BackgroundImage = CType(resources.GetObject("pnlCallsignGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlCallsignGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCallsignGreen.Location = New System.Drawing.Point(7, 159)
        Me.pnlCallsignGreen.Name = "pnlCallsignGreen"
        Me.pnlCallsignGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlCallsignGreen.TabIndex = 462
        Me.pnlCallsignRed.BackColor = System.Drawing.Color.Transparent
        Me.pnlCallsignRed.BackgroundImage = CType(resources.GetObject("pnlCallsignRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlCallsignRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCallsignRed.Location = New System.Drawing.Point(7, 159)
        Me.pnlCallsignRed.Name = "pnlCallsignRed"
        Me.pnlCallsignRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlCallsignRed.TabIndex = 461
        '
        'lblMissionIni
        '
        Me.lblMissionIni.AutoSize = True
        Me.lblMissionIni.BackColor = System.Drawing.Color.Transparent
        Me.lblMissionIni.Location = New System.Drawing.Point(23, 183)
        Me.lblMissionIni.Name = "lblMissionIni"
        Me.lblMissionIni.Size = New System.Drawing.Size(89, 14)
        Me.lblMissionIni.TabIndex = 463
        Me.lblMissionIni.Text = "Mission.ini saved"
        Me.pnlMissionGreen.BackColor = System.Drawing.Color.Transparent
        Me.pnlMissionGreen.BackgroundImage = CType(resources.GetObject("pnlMissionGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlMissionGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMissionGreen.Location = New System.Drawing.Point(7, 182)
        Me.pnlMissionGreen.Name = "pnlMissionGreen"
        Me.pnlMissionGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlMissionGreen.TabIndex = 465
        Me.pnlMissionRed.BackColor = System.Drawing.Color.Transparent
        Me.pnlMissionRed.BackgroundImage = CType(resources.GetObject("pnlMissionRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlMissionRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMissionRed.Location = New System.Drawing.Point(7, 182)
        Me.pnlMissionRed.Name = "pnlMissionRed"
        Me.pnlMissionRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlMissionRed.TabIndex = 464
        '
        'pnlPage_2
        '
        Me.pnlPage_2.BackgroundImage = CType(resources.GetObject("pnlPage_2.BackgroundImage"), System.Drawing.Image)
        Me.pnlPage_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlPage_2.Controls.Add(Me.txtCommTransAlt3)
        Me.pnlPage_2.Controls.Add(Me.txtCommTransAlt5)
        Me.pnlPage_2.Controls.Add(Me.txtCommTransAlt4)
        Me.pnlPage_2.Controls.Add(Me.txtCommTransAlt2)
        Me.pnlPage_2.Controls.Add(Me.txtCommTransAlt1)
        Me.pnlPage_2.Controls.Add(Me.lblClickPic1)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldAlt5)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldAlt4)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldAlt3)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldAlt2)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldAlt1)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldPt5)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldPt4)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldPt3)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldPt2)
        Me.pnlPage_2.Controls.Add(Me.txtCommHoldPt1)
        Me.pnlPage_2.Controls.Add(Me.txtHardDeck)
        Me.pnlPage_2.Controls.Add(Me.txtRedBlocks2)
        Me.pnlPage_2.Controls.Add(Me.txtRedBlocks1)
        Me.pnlPage_2.Controls.Add(Me.txtRedSafeArea)
        Me.pnlPage_2.Controls.Add(Me.txtBlueBlocks2)
        Me.pnlPage_2.Controls.Add(Me.txtBlueBlocks1)
        Me.pnlPage_2.Controls.Add(Me.txtBlueSafeArea)
        Me.pnlPage_2.Controls.Add(Me.picReformPlan)
        Me.pnlPage_2.Controls.Add(Me.lblLon)
        Me.pnlPage_2.Controls.Add(Me.lblLat)
        Me.pnlPage_2.Controls.Add(Me.numTaxi2)
        Me.pnlPage_2.Controls.Add(Me.numTaxi1)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt9)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt8)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt7)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt6)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt5)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt4)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt3)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt2)
        Me.pnlPage_2.Controls.Add(Me.numRouteStpt1)
        Me.pnlPage_2.Controls.Add(Me.txtLastOutHq)
        Me.pnlPage_2.Controls.Add(Me.txtReAttackWindowHq)
        Me.pnlPage_2.Controls.Add(Me.txtTotWindowHq)
        Me.pnlPage_2.Controls.Add(Me.txtTakeOffToPushHq)
        Me.pnlPage_2.Controls.Add(Me.txtLastOutTer)
        Me.pnlPage_2.Controls.Add(Me.txtReAttackWindowTer)
        Me.pnlPage_2.Controls.Add(Me.txtTotWindowTer)
        Me.pnlPage_2.Controls.Add(Me.txtTakeOffToPushTer)
        Me.pnlPage_2.Controls.Add(Me.txtLastOutSec)
        Me.pnlPage_2.Controls.Add(Me.txtReAttackWindowSec)
        Me.pnlPage_2.Controls.Add(Me.txtTotWindowSec)
        Me.pnlPage_2.Controls.Add(Me.txtTakeOffToPushSec)
        Me.pnlPage_2.Controls.Add(Me.txtLastOutPri)
        Me.pnlPage_2.Controls.Add(Me.txtReAttackWindowPri)
        Me.pnlPage_2.Controls.Add(Me.txtTotWindowPri)
        Me.pnlPage_2.Controls.Add(Me.txtTakeOffToPushPri)
        Me.pnlPage_2.Controls.Add(Me.txtLastOutCallsign)
        Me.pnlPage_2.Controls.Add(Me.txtReAttackWindowCallsign)
        Me.pnlPage_2.Controls.Add(Me.txtTotWindowCallsign)
        Me.pnlPage_2.Controls.Add(Me.txtTakeOffToPushCallsign)
        Me.pnlPage_2.Controls.Add(Me.txtLastOut)
        Me.pnlPage_2.Controls.Add(Me.txtReAttackWindow)
        Me.pnlPage_2.Controls.Add(Me.txtTotWindow)
        Me.pnlPage_2.Controls.Add(Me.txtTakeOffToPush)
        Me.pnlPage_2.Controls.Add(Me.txtEobUpdate)
        Me.pnlPage_2.Controls.Add(Me.txtRollCall)
        Me.pnlPage_2.Controls.Add(Me.txtBfuel)
        Me.pnlPage_2.Controls.Add(Me.txtBnum)
        Me.pnlPage_2.Controls.Add(Me.txtBhead)
        Me.pnlPage_2.Controls.Add(Me.txtBalt)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_9)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_8)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_7)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_6)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_5)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_4)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_3)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_2)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_1)
        Me.pnlPage_2.Controls.Add(Me.txtRamrod_0)
        Me.pnlPage_2.Controls.Add(Me.txtSpdLowLvl)
        Me.pnlPage_2.Controls.Add(Me.txtSpdMedLvl)
        Me.pnlPage_2.Controls.Add(Me.txtMSAA)
        Me.pnlPage_2.Controls.Add(Me.txtForceQnh)
        Me.pnlPage_2.Controls.Add(Me.txtTransitLvl)
        Me.pnlPage_2.Controls.Add(Me.txtStdQnh)
        Me.pnlPage_2.Controls.Add(Me.txtBullseye)
        Me.pnlPage_2.Controls.Add(Me.lblCommBullLon)
        Me.pnlPage_2.Controls.Add(Me.lblCommBullLat)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon9)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon8)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon7)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon6)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon5)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon4)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon3)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon2)
        Me.pnlPage_2.Controls.Add(Me.lblCommLon1)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat9)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat8)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat7)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat6)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat5)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat4)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat3)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat2)
        Me.pnlPage_2.Controls.Add(Me.lblCommLat1)
        Me.pnlPage_2.Controls.Add(Me.lblCommName9)
        Me.pnlPage_2.Controls.Add(Me.lblCommName8)
        Me.pnlPage_2.Controls.Add(Me.lblCommName7)
        Me.pnlPage_2.Controls.Add(Me.lblCommName6)
        Me.pnlPage_2.Controls.Add(Me.lblCommName5)
        Me.pnlPage_2.Controls.Add(Me.lblCommName4)
        Me.pnlPage_2.Controls.Add(Me.lblCommName3)
        Me.pnlPage_2.Controls.Add(Me.lblCommName2)
        Me.pnlPage_2.Controls.Add(Me.lblCommName1)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc9)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc8)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc7)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc6)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc5)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc4)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc3)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc2)
        Me.pnlPage_2.Controls.Add(Me.lblCommFunc1)
        Me.pnlPage_2.Controls.Add(Me.txtRwy2)
        Me.pnlPage_2.Controls.Add(Me.txtRwy1)
        Me.pnlPage_2.Controls.Add(Me.txtExtra2_1)
        Me.pnlPage_2.Controls.Add(Me.txtExtra1_1)
        Me.pnlPage_2.Controls.Add(Me.txtExtra2_2)
        Me.pnlPage_2.Controls.Add(Me.txtExtra1_2)
        Me.pnlPage_2.Controls.Add(Me.lblCommTcn5)
        Me.pnlPage_2.Controls.Add(Me.lblCommTcn4)
        Me.pnlPage_2.Controls.Add(Me.lblCommTcn3)
        Me.pnlPage_2.Controls.Add(Me.lblCommTcn2)
        Me.pnlPage_2.Controls.Add(Me.lblCommTcn1)
        Me.pnlPage_2.Controls.Add(Me.lblCommFreq5)
        Me.pnlPage_2.Controls.Add(Me.lblCommFreq4)
        Me.pnlPage_2.Controls.Add(Me.lblCommFreq3)
        Me.pnlPage_2.Controls.Add(Me.lblCommFreq2)
        Me.pnlPage_2.Controls.Add(Me.lblCommFreq1)
        Me.pnlPage_2.Controls.Add(Me.txtEscortRoll)
        Me.pnlPage_2.Controls.Add(Me.txtBailout)
        Me.pnlPage_2.Controls.Add(Me.txtWoundedBird)
        Me.pnlPage_2.Controls.Add(Me.txtLameDuck)
        Me.pnlPage_2.Controls.Add(Me.txtChatterMarkHq)
        Me.pnlPage_2.Controls.Add(Me.txtChatterMarkTer)
        Me.pnlPage_2.Controls.Add(Me.txtChatterMarkSec)
        Me.pnlPage_2.Controls.Add(Me.txtChatterMarkPri)
        Me.pnlPage_2.Controls.Add(Me.txtSpoofing)
        Me.pnlPage_2.Controls.Add(Me.txtRtb)
        Me.pnlPage_2.Controls.Add(Me.txtLastOfTgt)
        Me.pnlPage_2.Controls.Add(Me.txtReattack)
        Me.pnlPage_2.Controls.Add(Me.txtTgtObs)
        Me.pnlPage_2.Controls.Add(Me.txtAttUnSucc)
        Me.pnlPage_2.Controls.Add(Me.txtAttSucc)
        Me.pnlPage_2.Controls.Add(Me.txtAttSecTgt)
        Me.pnlPage_2.Controls.Add(Me.txtAttPriTgt)
        Me.pnlPage_2.Controls.Add(Me.txtWfZoneCancelled)
        Me.pnlPage_2.Controls.Add(Me.txtWfZoneActive)
        Me.pnlPage_2.Controls.Add(Me.txtAMR)
        Me.pnlPage_2.Controls.Add(Me.txtBombJett)
        Me.pnlPage_2.Controls.Add(Me.txtMissionUnSucc)
        Me.pnlPage_2.Controls.Add(Me.txtMissionSucc)
        Me.pnlPage_2.Controls.Add(Me.txtPackageAbort)
        Me.pnlPage_2.Controls.Add(Me.txtMissionAbort)
        Me.pnlPage_2.Controls.Add(Me.txtRolex)
        Me.pnlPage_2.Controls.Add(Me.txtReqRolex)
        Me.pnlPage_2.Controls.Add(Me.txtPushing)
        Me.pnlPage_2.Controls.Add(Me.txtOffStation)
        Me.pnlPage_2.Controls.Add(Me.txtOnStation)
        Me.pnlPage_2.Controls.Add(Me.txtAsFragged)
        Me.pnlPage_2.Controls.Add(Me.lblCommPackage)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushAlt4)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushAlt3)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushAlt2)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushAlt1)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushTime5)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushTime4)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushTime3)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushTime2)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushTime1)
        Me.pnlPage_2.Controls.Add(Me.lblCommAc5)
        Me.pnlPage_2.Controls.Add(Me.lblCommAc4)
        Me.pnlPage_2.Controls.Add(Me.lblCommAc3)
        Me.pnlPage_2.Controls.Add(Me.lblCommAc2)
        Me.pnlPage_2.Controls.Add(Me.lblCommAc1)
        Me.pnlPage_2.Controls.Add(Me.lblCommTask5)
        Me.pnlPage_2.Controls.Add(Me.lblCommTask4)
        Me.pnlPage_2.Controls.Add(Me.lblCommTask3)
        Me.pnlPage_2.Controls.Add(Me.lblCommTask2)
        Me.pnlPage_2.Controls.Add(Me.lblCommTask1)
        Me.pnlPage_2.Controls.Add(Me.lblCommTot5)
        Me.pnlPage_2.Controls.Add(Me.lblCommTot4)
        Me.pnlPage_2.Controls.Add(Me.lblCommTot3)
        Me.pnlPage_2.Controls.Add(Me.lblCommTot2)
        Me.pnlPage_2.Controls.Add(Me.lblCommTot1)
        Me.pnlPage_2.Controls.Add(Me.lblCommTaxi5)
        Me.pnlPage_2.Controls.Add(Me.lblCommTaxi4)
        Me.pnlPage_2.Controls.Add(Me.lblCommTaxi3)
        Me.pnlPage_2.Controls.Add(Me.lblCommTaxi2)
        Me.pnlPage_2.Controls.Add(Me.lblCommTaxi1)
        Me.pnlPage_2.Controls.Add(Me.lblCommTO5)
        Me.pnlPage_2.Controls.Add(Me.lblCommTO4)
        Me.pnlPage_2.Controls.Add(Me.lblCommTO3)
        Me.pnlPage_2.Controls.Add(Me.lblCommTO2)
        Me.pnlPage_2.Controls.Add(Me.lblCommTO1)
        Me.pnlPage_2.Controls.Add(Me.lblCommCalls5)
        Me.pnlPage_2.Controls.Add(Me.lblCommCalls4)
        Me.pnlPage_2.Controls.Add(Me.lblCommCalls3)
        Me.pnlPage_2.Controls.Add(Me.lblCommCalls2)
        Me.pnlPage_2.Controls.Add(Me.lblCommCalls1)
        Me.pnlPage_2.Controls.Add(Me.lblCommCallsign5)
        Me.pnlPage_2.Controls.Add(Me.lblCommCallsign4)
        Me.pnlPage_2.Controls.Add(Me.lblCommCallsign3)
        Me.pnlPage_2.Controls.Add(Me.lblCommCallsign2)
        Me.pnlPage_2.Controls.Add(Me.lblCommCallsign1)
        Me.pnlPage_2.Controls.Add(Me.lblRwyTaxiTime1)
        Me.pnlPage_2.Controls.Add(Me.lblRwyTaxiTime2)
        Me.pnlPage_2.Controls.Add(Me.lblCommPushAlt5)
        Me.pnlPage_2.Controls.Add(Me.picIngressPlan)
        Me.pnlPage_2.Controls.Add(Me.picTargetPlan)
        Me.pnlPage_2.Controls.Add(Me.picHoldingPlan)
        Me.pnlPage_2.Location = New System.Drawing.Point(113, 7)
        Me.pnlPage_2.Name = "pnlPage_2"
        Me.pnlPage_2.Size = New System.Drawing.Size(900, 675)
        Me.pnlPage_2.TabIndex = 466
        '
        'txtCommTransAlt3
        '
        Me.txtCommTransAlt3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommTransAlt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommTransAlt3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommTransAlt3.Location = New System.Drawing.Point(589, 68)
        Me.txtCommTransAlt3.Name = "txtCommTransAlt3"
        Me.txtCommTransAlt3.Size = New System.Drawing.Size(42, 13)
        Me.txtCommTransAlt3.TabIndex = 429
        '
        'txtCommTransAlt5
        '
        Me.txtCommTransAlt5.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommTransAlt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommTransAlt5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommTransAlt5.Location = New System.Drawing.Point(589, 101)
        Me.txtCommTransAlt5.Name = "txtCommTransAlt5"
        Me.txtCommTransAlt5.Size = New System.Drawing.Size(42, 13)
        Me.txtCommTransAlt5.TabIndex = 431
        '
        'txtCommTransAlt4
        '
        Me.txtCommTransAlt4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommTransAlt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommTransAlt4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommTransAlt4.Location = New System.Drawing.Point(589, 85)
        Me.txtCommTransAlt4.Name = "txtCommTransAlt4"
        Me.txtCommTransAlt4.Size = New System.Drawing.Size(42, 13)
        Me.txtCommTransAlt4.TabIndex = 430
        '
        'txtCommTransAlt2
        '
        Me.txtCommTransAlt2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommTransAlt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommTransAlt2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommTransAlt2.Location = New System.Drawing.Point(589, 52)
        Me.txtCommTransAlt2.Name = "txtCommTransAlt2"
        Me.txtCommTransAlt2.Size = New System.Drawing.Size(42, 13)
        Me.txtCommTransAlt2.TabIndex = 428
        '
        'txtCommTransAlt1
        '
        Me.txtCommTransAlt1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommTransAlt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommTransAlt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommTransAlt1.Location = New System.Drawing.Point(589, 35)
        Me.txtCommTransAlt1.Name = "txtCommTransAlt1"
        Me.txtCommTransAlt1.Size = New System.Drawing.Size(42, 13)
        Me.txtCommTransAlt1.TabIndex = 427
        '
        'lblClickPic1
        '
        Me.lblClickPic1.AutoSize = True
        Me.lblClickPic1.ForeColor = System.Drawing.Color.Red
        Me.lblClickPic1.Location = New System.Drawing.Point(304, 380)
        Me.lblClickPic1.Name = "lblClickPic1"
        Me.lblClickPic1.Size = New System.Drawing.Size(125, 14)
        Me.lblClickPic1.TabIndex = 426
        Me.lblClickPic1.Text = "Click picture to load new"
        '
        'txtCommHoldAlt5
        '
        Me.txtCommHoldAlt5.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldAlt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldAlt5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldAlt5.Location = New System.Drawing.Point(381, 117)
        Me.txtCommHoldAlt5.Name = "txtCommHoldAlt5"
        Me.txtCommHoldAlt5.Size = New System.Drawing.Size(50, 13)
        Me.txtCommHoldAlt5.TabIndex = 425
        '
        'txtCommHoldAlt4
        '
        Me.txtCommHoldAlt4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldAlt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldAlt4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldAlt4.Location = New System.Drawing.Point(381, 101)
        Me.txtCommHoldAlt4.Name = "txtCommHoldAlt4"
        Me.txtCommHoldAlt4.Size = New System.Drawing.Size(50, 13)
        Me.txtCommHoldAlt4.TabIndex = 424
        '
        'txtCommHoldAlt3
        '
        Me.txtCommHoldAlt3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldAlt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldAlt3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldAlt3.Location = New System.Drawing.Point(381, 85)
        Me.txtCommHoldAlt3.Name = "txtCommHoldAlt3"
        Me.txtCommHoldAlt3.Size = New System.Drawing.Size(50, 13)
        Me.txtCommHoldAlt3.TabIndex = 423
        '
        'txtCommHoldAlt2
        '
        Me.txtCommHoldAlt2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldAlt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldAlt2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldAlt2.Location = New System.Drawing.Point(381, 68)
        Me.txtCommHoldAlt2.Name = "txtCommHoldAlt2"
        Me.txtCommHoldAlt2.Size = New System.Drawing.Size(50, 13)
        Me.txtCommHoldAlt2.TabIndex = 422
        '
        'txtCommHoldAlt1
        '
        Me.txtCommHoldAlt1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldAlt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldAlt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldAlt1.Location = New System.Drawing.Point(381, 52)
        Me.txtCommHoldAlt1.Name = "txtCommHoldAlt1"
        Me.txtCommHoldAlt1.Size = New System.Drawing.Size(50, 13)
        Me.txtCommHoldAlt1.TabIndex = 421
        '
        'txtCommHoldPt5
        '
        Me.txtCommHoldPt5.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldPt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldPt5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldPt5.Location = New System.Drawing.Point(319, 117)
        Me.txtCommHoldPt5.Name = "txtCommHoldPt5"
        Me.txtCommHoldPt5.Size = New System.Drawing.Size(59, 13)
        Me.txtCommHoldPt5.TabIndex = 420
        '
        'txtCommHoldPt4
        '
        Me.txtCommHoldPt4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldPt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldPt4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldPt4.Location = New System.Drawing.Point(319, 101)
        Me.txtCommHoldPt4.Name = "txtCommHoldPt4"
        Me.txtCommHoldPt4.Size = New System.Drawing.Size(59, 13)
        Me.txtCommHoldPt4.TabIndex = 419
        '
        'txtCommHoldPt3
        '
        Me.txtCommHoldPt3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldPt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldPt3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldPt3.Location = New System.Drawing.Point(319, 85)
        Me.txtCommHoldPt3.Name = "txtCommHoldPt3"
        Me.txtCommHoldPt3.Size = New System.Drawing.Size(59, 13)
        Me.txtCommHoldPt3.TabIndex = 418
        '
        'txtCommHoldPt2
        '
        Me.txtCommHoldPt2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldPt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldPt2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldPt2.Location = New System.Drawing.Point(319, 68)
        Me.txtCommHoldPt2.Name = "txtCommHoldPt2"
        Me.txtCommHoldPt2.Size = New System.Drawing.Size(59, 13)
        Me.txtCommHoldPt2.TabIndex = 417
        '
        'txtCommHoldPt1
        '
        Me.txtCommHoldPt1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtCommHoldPt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCommHoldPt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommHoldPt1.Location = New System.Drawing.Point(319, 52)
        Me.txtCommHoldPt1.Name = "txtCommHoldPt1"
        Me.txtCommHoldPt1.Size = New System.Drawing.Size(59, 13)
        Me.txtCommHoldPt1.TabIndex = 416
        '
        'txtHardDeck
        '
        Me.txtHardDeck.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtHardDeck.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHardDeck.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHardDeck.Location = New System.Drawing.Point(314, 627)
        Me.txtHardDeck.Name = "txtHardDeck"
        Me.txtHardDeck.Size = New System.Drawing.Size(117, 13)
        Me.txtHardDeck.TabIndex = 415
        '
        'txtRedBlocks2
        '
        Me.txtRedBlocks2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtRedBlocks2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRedBlocks2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRedBlocks2.Location = New System.Drawing.Point(371, 611)
        Me.txtRedBlocks2.Name = "txtRedBlocks2"
        Me.txtRedBlocks2.Size = New System.Drawing.Size(59, 13)
        Me.txtRedBlocks2.TabIndex = 414
        '
        'txtRedBlocks1
        '
        Me.txtRedBlocks1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtRedBlocks1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRedBlocks1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRedBlocks1.Location = New System.Drawing.Point(371, 594)
        Me.txtRedBlocks1.Name = "txtRedBlocks1"
        Me.txtRedBlocks1.Size = New System.Drawing.Size(59, 13)
        Me.txtRedBlocks1.TabIndex = 413
        '
        'txtRedSafeArea
        '
        Me.txtRedSafeArea.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtRedSafeArea.BorderStyle = System.Windows.Forms.BorderStyle.None
    End Sub

End Class
