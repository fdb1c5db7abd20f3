Partial Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        Me.pnlPage_1.Controls.Add(Me.txtIDM_1)
        Me.pnlPage_1.Controls.Add(Me.txtWing4_IDM)
        Me.pnlPage_1.Controls.Add(Me.txtElement_IDM)
        Me.pnlPage_1.Controls.Add(Me.txtWing1_IDM)
        Me.pnlPage_1.Controls.Add(Me.txtLead_IDM)
        Me.pnlPage_1.Controls.Add(Me.lblVipVrp)
        Me.pnlPage_1.Controls.Add(Me.lblPackage2)
        Me.pnlPage_1.Controls.Add(Me.txtKias24)
        Me.pnlPage_1.Controls.Add(Me.txtKias23)
        Me.pnlPage_1.Controls.Add(Me.txtKias22)
        Me.pnlPage_1.Controls.Add(Me.txtKias21)
        Me.pnlPage_1.Controls.Add(Me.txtKias20)
        Me.pnlPage_1.Controls.Add(Me.txtKias19)
        Me.pnlPage_1.Controls.Add(Me.txtKias18)
        Me.pnlPage_1.Controls.Add(Me.txtKias17)
        Me.pnlPage_1.Controls.Add(Me.txtKias16)
        Me.pnlPage_1.Controls.Add(Me.txtKias15)
        Me.pnlPage_1.Controls.Add(Me.txtKias14)
        Me.pnlPage_1.Controls.Add(Me.txtKias13)
        Me.pnlPage_1.Controls.Add(Me.txtKias12)
        Me.pnlPage_1.Controls.Add(Me.txtKias11)
        Me.pnlPage_1.Controls.Add(Me.txtKias10)
        Me.pnlPage_1.Controls.Add(Me.txtKias9)
        Me.pnlPage_1.Controls.Add(Me.txtKias8)
        Me.pnlPage_1.Controls.Add(Me.txtKias7)
        Me.pnlPage_1.Controls.Add(Me.txtKias6)
        Me.pnlPage_1.Controls.Add(Me.txtKias5)
        Me.pnlPage_1.Controls.Add(Me.txtKias4)
        Me.pnlPage_1.Controls.Add(Me.txtKias3)
        Me.pnlPage_1.Controls.Add(Me.lblDist24)
        Me.pnlPage_1.Controls.Add(Me.lblDist23)
        Me.pnlPage_1.Controls.Add(Me.lblDist22)
        Me.pnlPage_1.Controls.Add(Me.lblDist21)
        Me.pnlPage_1.Controls.Add(Me.lblDist20)
        Me.pnlPage_1.Controls.Add(Me.lblDist19)
        Me.pnlPage_1.Controls.Add(Me.lblDist18)
        Me.pnlPage_1.Controls.Add(Me.lblDist17)
        Me.pnlPage_1.Controls.Add(Me.lblDist16)
        Me.pnlPage_1.Controls.Add(Me.lblDist15)
        Me.pnlPage_1.Controls.Add(Me.lblDist14)
        Me.pnlPage_1.Controls.Add(Me.lblDist13)
        Me.pnlPage_1.Controls.Add(Me.lblDist12)
        Me.pnlPage_1.Controls.Add(Me.lblDist11)
        Me.pnlPage_1.Controls.Add(Me.lblDist10)
        Me.pnlPage_1.Controls.Add(Me.lblDist9)
        Me.pnlPage_1.Controls.Add(Me.lblDist8)
        Me.pnlPage_1.Controls.Add(Me.lblDist7)
        Me.pnlPage_1.Controls.Add(Me.lblDist6)
        Me.pnlPage_1.Controls.Add(Me.lblDist5)
        Me.pnlPage_1.Controls.Add(Me.lblDist4)
        Me.pnlPage_1.Controls.Add(Me.lblDist3)
        Me.pnlPage_1.Controls.Add(Me.lblDist2)
        Me.pnlPage_1.Controls.Add(Me.lblDist1)
        Me.pnlPage_1.Controls.Add(Me.txtC5_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtC4_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtC3_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtC2_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtC1_UHF)
        Me.pnlPage_1.Controls.Add(Me.lblPackage1)
        Me.pnlPage_1.Controls.Add(Me.btnNone)
        Me.pnlPage_1.Controls.Add(Me.txtFuel24)
        Me.pnlPage_1.Controls.Add(Me.txtFuel23)
        Me.pnlPage_1.Controls.Add(Me.txtFuel22)
        Me.pnlPage_1.Controls.Add(Me.txtFuel21)
        Me.pnlPage_1.Controls.Add(Me.txtFuel20)
        Me.pnlPage_1.Controls.Add(Me.txtFuel19)
        Me.pnlPage_1.Controls.Add(Me.txtFuel18)
        Me.pnlPage_1.Controls.Add(Me.txtFuel17)
        Me.pnlPage_1.Controls.Add(Me.txtFuel16)
        Me.pnlPage_1.Controls.Add(Me.txtFuel15)
        Me.pnlPage_1.Controls.Add(Me.txtFuel14)
        Me.pnlPage_1.Controls.Add(Me.txtFuel13)
        Me.pnlPage_1.Controls.Add(Me.txtFuel12)
        Me.pnlPage_1.Controls.Add(Me.txtFuel11)
        Me.pnlPage_1.Controls.Add(Me.txtFuel10)
        Me.pnlPage_1.Controls.Add(Me.txtFuel9)
        Me.pnlPage_1.Controls.Add(Me.txtFuel8)
        Me.pnlPage_1.Controls.Add(Me.txtFuel7)
        Me.pnlPage_1.Controls.Add(Me.txtFuel6)
        Me.pnlPage_1.Controls.Add(Me.txtFuel5)
        Me.pnlPage_1.Controls.Add(Me.txtFuel4)
        Me.pnlPage_1.Controls.Add(Me.txtFuel3)
        Me.pnlPage_1.Controls.Add(Me.txtFuel2)
        Me.pnlPage_1.Controls.Add(Me.txtFuel1)
        Me.pnlPage_1.Controls.Add(Me.txtWing4_Lsr)
        Me.pnlPage_1.Controls.Add(Me.txtElement_lsr)
        Me.pnlPage_1.Controls.Add(Me.txtWing1_Lsr)
        Me.pnlPage_1.Controls.Add(Me.txtLead_Lsr)
        Me.pnlPage_1.Controls.Add(Me.lblAC1)
        Me.pnlPage_1.Controls.Add(Me.lblHdg24)
        Me.pnlPage_1.Controls.Add(Me.lblHdg23)
        Me.pnlPage_1.Controls.Add(Me.lblHdg22)
        Me.pnlPage_1.Controls.Add(Me.lblHdg21)
        Me.pnlPage_1.Controls.Add(Me.lblHdg20)
        Me.pnlPage_1.Controls.Add(Me.lblHdg19)
        Me.pnlPage_1.Controls.Add(Me.lblHdg18)
        Me.pnlPage_1.Controls.Add(Me.lblHdg17)
        Me.pnlPage_1.Controls.Add(Me.lblHdg16)
        Me.pnlPage_1.Controls.Add(Me.lblHdg15)
        Me.pnlPage_1.Controls.Add(Me.lblHdg14)
        Me.pnlPage_1.Controls.Add(Me.lblHdg13)
        Me.pnlPage_1.Controls.Add(Me.lblHdg12)
        Me.pnlPage_1.Controls.Add(Me.lblHdg11)
        Me.pnlPage_1.Controls.Add(Me.lblHdg10)
        Me.pnlPage_1.Controls.Add(Me.lblHdg9)
        Me.pnlPage_1.Controls.Add(Me.lblHdg8)
        Me.pnlPage_1.Controls.Add(Me.lblHdg7)
        Me.pnlPage_1.Controls.Add(Me.lblHdg6)
        Me.pnlPage_1.Controls.Add(Me.lblHdg5)
        Me.pnlPage_1.Controls.Add(Me.lblHdg4)
        Me.pnlPage_1.Controls.Add(Me.lblHdg3)
        Me.pnlPage_1.Controls.Add(Me.lblHdg2)
        Me.pnlPage_1.Controls.Add(Me.lblHdg1)
        Me.pnlPage_1.Controls.Add(Me.txtC5_VHF)
        Me.pnlPage_1.Controls.Add(Me.txtC4_VHF)
        Me.pnlPage_1.Controls.Add(Me.txtC3_VHF)
        Me.pnlPage_1.Controls.Add(Me.txtC2_VHF)
        Me.pnlPage_1.Controls.Add(Me.txtC1_VHF)
        Me.pnlPage_1.Controls.Add(Me.txtFAC_Notes)
        Me.pnlPage_1.Controls.Add(Me.txtJSTAR_Notes)
        Me.pnlPage_1.Controls.Add(Me.txtAWACS_Notes)
        Me.pnlPage_1.Controls.Add(Me.txtTanker2_Notes)
        Me.pnlPage_1.Controls.Add(Me.txtTanker1_Notes)
        Me.pnlPage_1.Controls.Add(Me.txtFAC_Loc)
        Me.pnlPage_1.Controls.Add(Me.txtJSTAR_Loc)
        Me.pnlPage_1.Controls.Add(Me.txtAWACS_Loc)
        Me.pnlPage_1.Controls.Add(Me.txtTanker2_Loc)
        Me.pnlPage_1.Controls.Add(Me.txtTanker1_Loc)
        Me.pnlPage_1.Controls.Add(Me.txtFAC_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtJSTAR_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtAWACS_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtTanker2_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtTanker1_UHF)
        Me.pnlPage_1.Controls.Add(Me.txtFAC_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtJSTAR_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtAWACS_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtFAC)
        Me.pnlPage_1.Controls.Add(Me.txtJSTAR)
        Me.pnlPage_1.Controls.Add(Me.txtAWACS)
        Me.pnlPage_1.Controls.Add(Me.txtSetFuel)
        Me.pnlPage_1.Controls.Add(Me.txtLatLong_Sec)
        Me.pnlPage_1.Controls.Add(Me.txtDMPI_Sec)
        Me.pnlPage_1.Controls.Add(Me.txtTGT_Sec)
        Me.pnlPage_1.Controls.Add(Me.txtTGT_Pri)
        Me.pnlPage_1.Controls.Add(Me.lblRefusal)
        Me.pnlPage_1.Controls.Add(Me.lblSolderaP)
        Me.pnlPage_1.Controls.Add(Me.txtBingo)
        Me.pnlPage_1.Controls.Add(Me.txtJoker)
        Me.pnlPage_1.Controls.Add(Me.txtMSL)
        Me.pnlPage_1.Controls.Add(Me.txtALOW)
        Me.pnlPage_1.Controls.Add(Me.lblRelSpd)
        Me.pnlPage_1.Controls.Add(Me.lblRelHgt)
        Me.pnlPage_1.Controls.Add(Me.lblIngrSpd)
        Me.pnlPage_1.Controls.Add(Me.lblIngrHgt)
        Me.pnlPage_1.Controls.Add(Me.lblPUPelv)
        Me.pnlPage_1.Controls.Add(Me.lblPUPrng)
        Me.pnlPage_1.Controls.Add(Me.lblPUPbrg)
        Me.pnlPage_1.Controls.Add(Me.lblOA2elv)
        Me.pnlPage_1.Controls.Add(Me.lblOA2rng)
        Me.pnlPage_1.Controls.Add(Me.lblOA2brg)
        Me.pnlPage_1.Controls.Add(Me.lblOA1elv)
        Me.pnlPage_1.Controls.Add(Me.lblOA1rng)
        Me.pnlPage_1.Controls.Add(Me.lblOA1brg)
        Me.pnlPage_1.Controls.Add(Me.lblVIPelv)
        Me.pnlPage_1.Controls.Add(Me.lblVIPrng)
        Me.pnlPage_1.Controls.Add(Me.lblVIPbrg)
        Me.pnlPage_1.Controls.Add(Me.lblDrag)
        Me.pnlPage_1.Controls.Add(Me.lblGrossWgt)
        Me.pnlPage_1.Controls.Add(Me.lblSolderaClimb)
        Me.pnlPage_1.Controls.Add(Me.lblRotation)
        Me.pnlPage_1.Controls.Add(Me.lblTOFuel)
        Me.pnlPage_1.Controls.Add(Me.lblTanks)
        Me.pnlPage_1.Controls.Add(Me.txtFormation24)
        Me.pnlPage_1.Controls.Add(Me.txtFormation23)
        Me.pnlPage_1.Controls.Add(Me.txtFormation22)
        Me.pnlPage_1.Controls.Add(Me.txtFormation21)
        Me.pnlPage_1.Controls.Add(Me.txtFormation20)
        Me.pnlPage_1.Controls.Add(Me.txtFormation19)
        Me.pnlPage_1.Controls.Add(Me.txtFormation18)
        Me.pnlPage_1.Controls.Add(Me.txtFormation17)
        Me.pnlPage_1.Controls.Add(Me.txtFormation16)
        Me.pnlPage_1.Controls.Add(Me.txtFormation15)
        Me.pnlPage_1.Controls.Add(Me.txtFormation14)
        Me.pnlPage_1.Controls.Add(Me.txtFormation13)
        Me.pnlPage_1.Controls.Add(Me.txtFormation12)
        Me.pnlPage_1.Controls.Add(Me.txtFormation11)
        Me.pnlPage_1.Controls.Add(Me.txtFormation10)
        Me.pnlPage_1.Controls.Add(Me.txtFormation9)
        Me.pnlPage_1.Controls.Add(Me.txtFormation8)
        Me.pnlPage_1.Controls.Add(Me.txtFormation7)
        Me.pnlPage_1.Controls.Add(Me.txtFormation6)
        Me.pnlPage_1.Controls.Add(Me.txtFormation5)
        Me.pnlPage_1.Controls.Add(Me.txtFormation4)
        Me.pnlPage_1.Controls.Add(Me.txtFormation3)
        Me.pnlPage_1.Controls.Add(Me.txtFormation2)
        Me.pnlPage_1.Controls.Add(Me.txtFormation1)
        Me.pnlPage_1.Controls.Add(Me.txtWing4_Lnd)
        Me.pnlPage_1.Controls.Add(Me.txtWing4_TO)
        Me.pnlPage_1.Controls.Add(Me.txtElement_Lnd)
        Me.pnlPage_1.Controls.Add(Me.txtElement_TO)
        Me.pnlPage_1.Controls.Add(Me.txtWing1_Lnd)
        Me.pnlPage_1.Controls.Add(Me.txtWing1_TO)
        Me.pnlPage_1.Controls.Add(Me.txtLead_Lnd)
        Me.pnlPage_1.Controls.Add(Me.txtLead_TO)
        Me.pnlPage_1.Controls.Add(Me.txtWing4_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtElement_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtWing1_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtLead_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtTCN_5)
        Me.pnlPage_1.Controls.Add(Me.txtTCN_4)
        Me.pnlPage_1.Controls.Add(Me.txtTCN_3)
        Me.pnlPage_1.Controls.Add(Me.txtTCN_2)
        Me.pnlPage_1.Controls.Add(Me.txtTCN_1)
        Me.pnlPage_1.Controls.Add(Me.lblAC5)
        Me.pnlPage_1.Controls.Add(Me.rbnCallsign5)
        Me.pnlPage_1.Controls.Add(Me.rbnCallsign4)
        Me.pnlPage_1.Controls.Add(Me.rbnCallsign3)
        Me.pnlPage_1.Controls.Add(Me.rbnCallsign2)
        Me.pnlPage_1.Controls.Add(Me.rbnCallsign1)
        Me.pnlPage_1.Controls.Add(Me.lblWing4)
        Me.pnlPage_1.Controls.Add(Me.lblElement)
        Me.pnlPage_1.Controls.Add(Me.lblWing1)
        Me.pnlPage_1.Controls.Add(Me.lblLead)
        Me.pnlPage_1.Controls.Add(Me.lblALTN_VHF)
        Me.pnlPage_1.Controls.Add(Me.lblARR_VHF)
        Me.pnlPage_1.Controls.Add(Me.lblDEP_VHF)
        Me.pnlPage_1.Controls.Add(Me.lblALTN_UHF)
        Me.pnlPage_1.Controls.Add(Me.lblARR_UHF)
        Me.pnlPage_1.Controls.Add(Me.lblDEP_UHF)
        Me.pnlPage_1.Controls.Add(Me.lblAltnElv)
        Me.pnlPage_1.Controls.Add(Me.lblArrElv)
        Me.pnlPage_1.Controls.Add(Me.lblDepElv)
        Me.pnlPage_1.Controls.Add(Me.lblAltnTCN)
        Me.pnlPage_1.Controls.Add(Me.lblArrTCN)
        Me.pnlPage_1.Controls.Add(Me.lblDepTCN)
        Me.pnlPage_1.Controls.Add(Me.lblAltnName)
        Me.pnlPage_1.Controls.Add(Me.lblArrName)
        Me.pnlPage_1.Controls.Add(Me.lblDepName)
        Me.pnlPage_1.Controls.Add(Me.lblCallsign1)
        Me.pnlPage_1.Controls.Add(Me.lblP_Task2)
        Me.pnlPage_1.Controls.Add(Me.lblP_Task1)
        Me.pnlPage_1.Controls.Add(Me.lblAC4)
        Me.pnlPage_1.Controls.Add(Me.lblAC3)
        Me.pnlPage_1.Controls.Add(Me.lblAC2)
        Me.pnlPage_1.Controls.Add(Me.lblAlt24)
        Me.pnlPage_1.Controls.Add(Me.lblAlt23)
        Me.pnlPage_1.Controls.Add(Me.lblAlt22)
        Me.pnlPage_1.Controls.Add(Me.lblAlt21)
        Me.pnlPage_1.Controls.Add(Me.lblAlt20)
        Me.pnlPage_1.Controls.Add(Me.lblAlt19)
        Me.pnlPage_1.Controls.Add(Me.lblAlt18)
        Me.pnlPage_1.Controls.Add(Me.lblAlt17)
        Me.pnlPage_1.Controls.Add(Me.lblAlt16)
        Me.pnlPage_1.Controls.Add(Me.lblAlt15)
        Me.pnlPage_1.Controls.Add(Me.lblAlt14)
        Me.pnlPage_1.Controls.Add(Me.lblAlt13)
        Me.pnlPage_1.Controls.Add(Me.lblAlt12)
        Me.pnlPage_1.Controls.Add(Me.lblAlt11)
        Me.pnlPage_1.Controls.Add(Me.lblAlt10)
        Me.pnlPage_1.Controls.Add(Me.lblAlt9)
        Me.pnlPage_1.Controls.Add(Me.lblAlt8)
        Me.pnlPage_1.Controls.Add(Me.lblAlt7)
        Me.pnlPage_1.Controls.Add(Me.lblAlt6)
        Me.pnlPage_1.Controls.Add(Me.lblAlt5)
        Me.pnlPage_1.Controls.Add(Me.lblAlt4)
        Me.pnlPage_1.Controls.Add(Me.lblAlt3)
        Me.pnlPage_1.Controls.Add(Me.lblAlt2)
        Me.pnlPage_1.Controls.Add(Me.lblAlt1)
        Me.pnlPage_1.Controls.Add(Me.lblAction24)
        Me.pnlPage_1.Controls.Add(Me.lblAction23)
        Me.pnlPage_1.Controls.Add(Me.lblAction22)
        Me.pnlPage_1.Controls.Add(Me.lblAction21)
        Me.pnlPage_1.Controls.Add(Me.lblAction20)
        Me.pnlPage_1.Controls.Add(Me.lblAction19)
        Me.pnlPage_1.Controls.Add(Me.lblAction18)
        Me.pnlPage_1.Controls.Add(Me.lblAction17)
        Me.pnlPage_1.Controls.Add(Me.lblAction16)
        Me.pnlPage_1.Controls.Add(Me.lblAction15)
        Me.pnlPage_1.Controls.Add(Me.lblAction14)
        Me.pnlPage_1.Controls.Add(Me.lblAction13)
        Me.pnlPage_1.Controls.Add(Me.lblAction12)
        Me.pnlPage_1.Controls.Add(Me.lblAction11)
        Me.pnlPage_1.Controls.Add(Me.lblAction10)
        Me.pnlPage_1.Controls.Add(Me.lblAction9)
        Me.pnlPage_1.Controls.Add(Me.lblAction8)
        Me.pnlPage_1.Controls.Add(Me.lblAction7)
        Me.pnlPage_1.Controls.Add(Me.lblAction6)
        Me.pnlPage_1.Controls.Add(Me.lblAction5)
        Me.pnlPage_1.Controls.Add(Me.lblAction4)
        Me.pnlPage_1.Controls.Add(Me.lblAction3)
        Me.pnlPage_1.Controls.Add(Me.lblAction2)
        Me.pnlPage_1.Controls.Add(Me.lblAction1)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_Space1)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_RelAngle1)
        Me.pnlPage_1.Controls.Add(Me.lblDepRWY)
        Me.pnlPage_1.Controls.Add(Me.lblArrRWY)
        Me.pnlPage_1.Controls.Add(Me.lblDepILS)
        Me.pnlPage_1.Controls.Add(Me.lblArrILS)
        Me.pnlPage_1.Controls.Add(Me.lblP_Task5)
        Me.pnlPage_1.Controls.Add(Me.lblAtis2)
        Me.pnlPage_1.Controls.Add(Me.lblAtis1)
        Me.pnlPage_1.Controls.Add(Me.lblAA)
        Me.pnlPage_1.Controls.Add(Me.lblAG)
        Me.pnlPage_1.Controls.Add(Me.lblECM)
        Me.pnlPage_1.Controls.Add(Me.lblAltnRWY)
        Me.pnlPage_1.Controls.Add(Me.lblAltnILS)
        Me.pnlPage_1.Controls.Add(Me.txtLaserCode1)
        Me.pnlPage_1.Controls.Add(Me.txtLaserLST1)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_ArmDly1)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_BA1)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_Ripple1)
        Me.pnlPage_1.Controls.Add(Me.lblPullHdg)
        Me.pnlPage_1.Controls.Add(Me.lblTGTHUD)
        Me.pnlPage_1.Controls.Add(Me.lblTurn)
        Me.pnlPage_1.Controls.Add(Me.lblClimb)
        Me.pnlPage_1.Controls.Add(Me.lblDA)
        Me.pnlPage_1.Controls.Add(Me.lblAttHed)
        Me.pnlPage_1.Controls.Add(Me.btnPopUp)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_AttackType)
        Me.pnlPage_1.Controls.Add(Me.txtLatLong_Pri)
        Me.pnlPage_1.Controls.Add(Me.txtDMPI_Pri)
        Me.pnlPage_1.Controls.Add(Me.cboTanker1)
        Me.pnlPage_1.Controls.Add(Me.txtTanker2)
        Me.pnlPage_1.Controls.Add(Me.txtTanker1)
        Me.pnlPage_1.Controls.Add(Me.txtTanker2_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtTanker1_TCN)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_Fuse1)
        Me.pnlPage_1.Controls.Add(Me.txtEws1)
        Me.pnlPage_1.Controls.Add(Me.txtEws2)
        Me.pnlPage_1.Controls.Add(Me.txtEws3)
        Me.pnlPage_1.Controls.Add(Me.txtEws4)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_SubMode1)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_SGLPAIR1)
        Me.pnlPage_1.Controls.Add(Me.lblTOSpec)
        Me.pnlPage_1.Controls.Add(Me.lblFormation)
        Me.pnlPage_1.Controls.Add(Me.txtWpn_SubMode2)
        Me.pnlPage_1.Controls.Add(Me.lblIntFuel)
        Me.pnlPage_1.Location = New System.Drawing.Point(113, 7)
        Me.pnlPage_1.Name = "pnlPage_1"
        Me.pnlPage_1.Size = New System.Drawing.Size(900, 675)
        Me.pnlPage_1.TabIndex = 1
        '
        'grpBvrInfo
        '
        Me.grpBvrInfo.BackColor = System.Drawing.SystemColors.Info
        Me.grpBvrInfo.Controls.Add(Me.lblBvrInfo)
        Me.grpBvrInfo.ForeColor = System.Drawing.Color.Black
        Me.grpBvrInfo.Location = New System.Drawing.Point(452, 339)
        Me.grpBvrInfo.Name = "grpBvrInfo"
        Me.grpBvrInfo.Size = New System.Drawing.Size(448, 150)
        Me.grpBvrInfo.TabIndex = 603
        Me.grpBvrInfo.TabStop = False
        Me.grpBvrInfo.Text = "Info"
        Me.grpBvrInfo.Visible = False
        '
        'lblBvrInfo
        '
        Me.lblBvrInfo.Location = New System.Drawing.Point(9, 14)
        Me.lblBvrInfo.Name = "lblBvrInfo"
        Me.lblBvrInfo.Size = New System.Drawing.Size(435, 130)
        Me.lblBvrInfo.TabIndex = 0
        '
        'btnToggleRange
        '
        Me.btnToggleRange.Location = New System.Drawing.Point(502, 264)
        Me.btnToggleRange.Name = "btnToggleRange"
        Me.btnToggleRange.Size = New System.Drawing.Size(14, 16)
        Me.btnToggleRange.TabIndex = 503
        Me.btnToggleRange.Text = "T"
        Me.btnToggleRange.UseVisualStyleBackColor = True
        '
        'btnAltnChart
        '
        Me.btnAltnChart.Location = New System.Drawing.Point(34, 94)
        Me.btnAltnChart.Name = "btnAltnChart"
        Me.btnAltnChart.Size = New System.Drawing.Size(23, 22)
        Me.btnAltnChart.TabIndex = 612
        Me.btnAltnChart.Text = "C"
        Me.btnAltnChart.UseVisualStyleBackColor = True
        '
        'btnArrChart
        '
        Me.btnArrChart.Location = New System.Drawing.Point(34, 74)
        Me.btnArrChart.Name = "btnArrChart"
        Me.btnArrChart.Size = New System.Drawing.Size(23, 22)
        Me.btnArrChart.TabIndex = 611
        Me.btnArrChart.Text = "C"
        Me.btnArrChart.UseVisualStyleBackColor = True
        '
        'btnDepChart
        '
        Me.btnDepChart.Location = New System.Drawing.Point(34, 54)
        Me.btnDepChart.Name = "btnDepChart"
        Me.btnDepChart.Size = New System.Drawing.Size(23, 22)
        Me.btnDepChart.TabIndex = 610
        Me.btnDepChart.Text = "C"
        Me.btnDepChart.UseVisualStyleBackColor = True
        '
        'pnlFlightSel
        '
        Me.pnlFlightSel.BackColor = System.Drawing.Color.Transparent
        Me.pnlFlightSel.Controls.Add(Me.rbnLead)
        Me.pnlFlightSel.Controls.Add(Me.rbnElmWing)
        Me.pnlFlightSel.Controls.Add(Me.rbnWing)
        Me.pnlFlightSel.Controls.Add(Me.rbnElmLead)
        Me.pnlFlightSel.Location = New System.Drawing.Point(41, 121)
        Me.pnlFlightSel.Name = "pnlFlightSel"
        Me.pnlFlightSel.Size = New System.Drawing.Size(17, 66)
        Me.pnlFlightSel.TabIndex = 609
        '
        'rbnLead
        '
        Me.rbnLead.BackColor = System.Drawing.Color.Transparent
        Me.rbnLead.Location = New System.Drawing.Point(3, 3)
        Me.rbnLead.Name = "rbnLead"
        Me.rbnLead.Size = New System.Drawing.Size(16, 16)
        Me.rbnLead.TabIndex = 605
        Me.rbnLead.TabStop = True
        Me.rbnLead.Text = "Lead"
        Me.rbnLead.UseVisualStyleBackColor = False
        '
        'rbnElmWing
        '
        Me.rbnElmWing.BackColor = System.Drawing.Color.Transparent
        Me.rbnElmWing.Location = New System.Drawing.Point(3, 51)
        Me.rbnElmWing.Name = "rbnElmWing"
        Me.rbnElmWing.Size = New System.Drawing.Size(16, 16)
        Me.rbnElmWing.TabIndex = 608
        Me.rbnElmWing.TabStop = True
        Me.rbnElmWing.Text = "ElmWing"
        Me.rbnElmWing.UseVisualStyleBackColor = False
        '
        'rbnWing
        '
        Me.rbnWing.BackColor = System.Drawing.Color.Transparent
        Me.rbnWing.Location = New System.Drawing.Point(3, 19)
        Me.rbnWing.Name = "rbnWing"
        Me.rbnWing.Size = New System.Drawing.Size(16, 16)
        Me.rbnWing.TabIndex = 606
        Me.rbnWing.TabStop = True
        Me.rbnWing.Text = "Wing"
        Me.rbnWing.UseVisualStyleBackColor = False
        '
        'rbnElmLead
        '
        Me.rbnElmLead.BackColor = System.Drawing.Color.Transparent
        Me.rbnElmLead.Location = New System.Drawing.Point(3, 35)
        Me.rbnElmLead.Name = "rbnElmLead"
        Me.rbnElmLead.Size = New System.Drawing.Size(16, 16)
        Me.rbnElmLead.TabIndex = 607
        Me.rbnElmLead.TabStop = True
        Me.rbnElmLead.Text = "ElmLead"
        Me.rbnElmLead.UseVisualStyleBackColor = False
        '
        'cboAB
        '
        Me.cboAB.FormattingEnabled = True
        Me.cboAB.Items.AddRange(New Object() {"Full AB", "SOLDERA"})
        Me.cboAB.Location = New System.Drawing.Point(795, 26)
        Me.cboAB.Name = "cboAB"
        Me.cboAB.Size = New System.Drawing.Size(60, 22)
        Me.cboAB.TabIndex = 545
        '
        'cboSubMode2
        '
        Me.cboSubMode2.FormattingEnabled = True
        Me.cboSubMode2.Items.AddRange(New Object() {"CCRP", "CCIP", "DTOS", "LADD"})
        Me.cboSubMode2.Location = New System.Drawing.Point(729, 176)
        Me.cboSubMode2.Name = "cboSubMode2"
        Me.cboSubMode2.Size = New System.Drawing.Size(52, 22)
        Me.cboSubMode2.TabIndex = 600
        '
        'cboSubMode1
        '
        Me.cboSubMode1.FormattingEnabled = True
        Me.cboSubMode1.Items.AddRange(New Object() {"CCRP", "CCIP", "DTOS", "LADD"})
        Me.cboSubMode1.Location = New System.Drawing.Point(529, 180)
        Me.cboSubMode1.Name = "cboSubMode1"
        Me.cboSubMode1.Size = New System.Drawing.Size(52, 22)
        Me.cboSubMode1.TabIndex = 265
        '
        'btnFuse1
        '
        Me.btnFuse1.Location = New System.Drawing.Point(663, 169)
        Me.btnFuse1.Name = "btnFuse1"
        Me.btnFuse1.Size = New System.Drawing.Size(46, 22)
        Me.btnFuse1.TabIndex = 270
        Me.btnFuse1.Text = "Select"
        Me.btnFuse1.UseVisualStyleBackColor = True
        '
        'cboSGL_PAIR1
        '
        Me.cboSGL_PAIR1.FormattingEnabled = True
        Me.cboSGL_PAIR1.Items.AddRange(New Object() {"SGL", "PAIR"})
        Me.cboSGL_PAIR1.Location = New System.Drawing.Point(667, 169)
        Me.cboSGL_PAIR1.Name = "cboSGL_PAIR1"
        Me.cboSGL_PAIR1.Size = New System.Drawing.Size(46, 22)
        Me.cboSGL_PAIR1.TabIndex = 267
        '
        'btnSGL_PAIR1
        '
        Me.btnSGL_PAIR1.Location = New System.Drawing.Point(713, 169)
        Me.btnSGL_PAIR1.Name = "btnSGL_PAIR1"
        Me.btnSGL_PAIR1.Size = New System.Drawing.Size(46, 22)
        Me.btnSGL_PAIR1.TabIndex = 269
        Me.btnSGL_PAIR1.Text = "Select"
        Me.btnSGL_PAIR1.UseVisualStyleBackColor = True
        '
        'cboFuze1
        '
        Me.cboFuze1.FormattingEnabled = True
        Me.cboFuze1.Items.AddRange(New Object() {"NSTL", "NOSE", "TAIL"})
        Me.cboFuze1.Location = New System.Drawing.Point(592, 169)
        Me.cboFuze1.Name = "cboFuze1"
        Me.cboFuze1.Size = New System.Drawing.Size(72, 22)
        Me.cboFuze1.TabIndex = 266
        '
        'btnSGL_PAIR2
        '
        Me.btnSGL_PAIR2.Location = New System.Drawing.Point(854, 191)
        Me.btnSGL_PAIR2.Name = "btnSGL_PAIR2"
        Me.btnSGL_PAIR2.Size = New System.Drawing.Size(46, 22)
        Me.btnSGL_PAIR2.TabIndex = 599
        Me.btnSGL_PAIR2.Text = "Select"
        Me.btnSGL_PAIR2.UseVisualStyleBackColor = True
        '
        'cboSGL_PAIR2
        '
        Me.cboSGL_PAIR2.FormattingEnabled = True
        Me.cboSGL_PAIR2.Items.AddRange(New Object() {"SGL", "PAIR"})
        Me.cboSGL_PAIR2.Location = New System.Drawing.Point(853, 170)
        Me.cboSGL_PAIR2.Name = "cboSGL_PAIR2"
        Me.cboSGL_PAIR2.Size = New System.Drawing.Size(46, 22)
        Me.cboSGL_PAIR2.TabIndex = 598
        '
        'btnSubMode2
        '
        Me.btnSubMode2.Location = New System.Drawing.Point(780, 176)
        Me.btnSubMode2.Name = "btnSubMode2"
        Me.btnSubMode2.Size = New System.Drawing.Size(46, 22)
        Me.btnSubMode2.TabIndex = 601
        Me.btnSubMode2.Text = "Select"
        Me.btnSubMode2.UseVisualStyleBackColor = True
        '
        'btnFuse2
        '
        Me.btnFuse2.Location = New System.Drawing.Point(866, 170)
        Me.btnFuse2.Name = "btnFuse2"
        Me.btnFuse2.Size = New System.Drawing.Size(46, 22)
        Me.btnFuse2.TabIndex = 599
        Me.btnFuse2.Text = "Select"
        Me.btnFuse2.UseVisualStyleBackColor = True
        '
        'cboFuze2
        '
        Me.cboFuze2.FormattingEnabled = True
        Me.cboFuze2.Items.AddRange(New Object() {"NSTL", "NOSE", "TAIL"})
        Me.cboFuze2.Location = New System.Drawing.Point(795, 170)
        Me.cboFuze2.Name = "cboFuze2"
        Me.cboFuze2.Size = New System.Drawing.Size(72, 22)
        Me.cboFuze2.TabIndex = 598
        '
        'txtLaserCode2
        '
        Me.txtLaserCode2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLaserCode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLaserCode2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaserCode2.Location = New System.Drawing.Point(724, 220)
        Me.txtLaserCode2.Name = "txtLaserCode2"
        Me.txtLaserCode2.Size = New System.Drawing.Size(30, 13)
        Me.txtLaserCode2.TabIndex = 597
        '
        'numPitch
        '
        Me.numPitch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPitch.Location = New System.Drawing.Point(757, 27)
        Me.numPitch.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.numPitch.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numPitch.Name = "numPitch"
        Me.numPitch.Size = New System.Drawing.Size(38, 21)
        Me.numPitch.TabIndex = 547
        Me.numPitch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPitch.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'txtEws6
        '
        Me.txtEws6.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtEws6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEws6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEws6.Location = New System.Drawing.Point(846, 157)
        Me.txtEws6.Name = "txtEws6"
        Me.txtEws6.Size = New System.Drawing.Size(52, 13)
        Me.txtEws6.TabIndex = 596
        '
        'txtEws5
        '
        Me.txtEws5.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtEws5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEws5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEws5.Location = New System.Drawing.Point(773, 157)
        Me.txtEws5.Name = "txtEws5"
        Me.txtEws5.Size = New System.Drawing.Size(56, 13)
        Me.txtEws5.TabIndex = 595
        '
        'txtWpn_Space2
        '
        Me.txtWpn_Space2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_Space2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_Space2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_Space2.Location = New System.Drawing.Point(868, 204)
        Me.txtWpn_Space2.Name = "txtWpn_Space2"
        Me.txtWpn_Space2.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_Space2.TabIndex = 588
        Me.txtWpn_Space2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWpn_RelAngle2
        '
        Me.txtWpn_RelAngle2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_RelAngle2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_RelAngle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_RelAngle2.Location = New System.Drawing.Point(797, 220)
        Me.txtWpn_RelAngle2.Name = "txtWpn_RelAngle2"
        Me.txtWpn_RelAngle2.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_RelAngle2.TabIndex = 585
        Me.txtWpn_RelAngle2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWpn_Fuse2
        '
        Me.txtWpn_Fuse2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_Fuse2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_Fuse2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_Fuse2.Location = New System.Drawing.Point(797, 173)
        Me.txtWpn_Fuse2.Name = "txtWpn_Fuse2"
        Me.txtWpn_Fuse2.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_Fuse2.TabIndex = 584
        Me.txtWpn_Fuse2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLaserLST2
        '
        Me.txtLaserLST2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLaserLST2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLaserLST2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaserLST2.Location = New System.Drawing.Point(868, 220)
        Me.txtLaserLST2.Name = "txtLaserLST2"
        Me.txtLaserLST2.Size = New System.Drawing.Size(30, 13)
        Me.txtLaserLST2.TabIndex = 589
        Me.txtLaserLST2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWpn_ArmDly2
        '
        Me.txtWpn_ArmDly2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_ArmDly2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_ArmDly2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_ArmDly2.Location = New System.Drawing.Point(797, 189)
        Me.txtWpn_ArmDly2.Name = "txtWpn_ArmDly2"
        Me.txtWpn_ArmDly2.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_ArmDly2.TabIndex = 582
        Me.txtWpn_ArmDly2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWpn_BA2
        '
        Me.txtWpn_BA2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_BA2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_BA2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_BA2.Location = New System.Drawing.Point(797, 204)
        Me.txtWpn_BA2.Name = "txtWpn_BA2"
        Me.txtWpn_BA2.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_BA2.TabIndex = 583
        Me.txtWpn_BA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWpn_Ripple2
        '
        Me.txtWpn_Ripple2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_Ripple2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_Ripple2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_Ripple2.Location = New System.Drawing.Point(868, 189)
        Me.txtWpn_Ripple2.Name = "txtWpn_Ripple2"
        Me.txtWpn_Ripple2.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_Ripple2.TabIndex = 587
        Me.txtWpn_Ripple2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWpn_SGLPAIR2
        '
        Me.txtWpn_SGLPAIR2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_SGLPAIR2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_SGLPAIR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_SGLPAIR2.Location = New System.Drawing.Point(868, 173)
        Me.txtWpn_SGLPAIR2.Name = "txtWpn_SGLPAIR2"
        Me.txtWpn_SGLPAIR2.Size = New System.Drawing.Size(30, 13)
        Me.txtWpn_SGLPAIR2.TabIndex = 586
        Me.txtWpn_SGLPAIR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDorTT
        '
        Me.lblDorTT.BackColor = System.Drawing.Color.Transparent
        Me.lblDorTT.Location = New System.Drawing.Point(880, 425)
        Me.lblDorTT.Name = "lblDorTT"
        Me.lblDorTT.Size = New System.Drawing.Size(14, 12)
        Me.lblDorTT.TabIndex = 581
        '
        'lblDrTT
        '
        Me.lblDrTT.BackColor = System.Drawing.Color.Transparent
        Me.lblDrTT.Location = New System.Drawing.Point(855, 425)
        Me.lblDrTT.Name = "lblDrTT"
        Me.lblDrTT.Size = New System.Drawing.Size(14, 12)
        Me.lblDrTT.TabIndex = 580
        '
        'lblMarTT
        '
        Me.lblMarTT.BackColor = System.Drawing.Color.Transparent
        Me.lblMarTT.Location = New System.Drawing.Point(833, 425)
        Me.lblMarTT.Name = "lblMarTT"
        Me.lblMarTT.Size = New System.Drawing.Size(14, 12)
        Me.lblMarTT.TabIndex = 579
        '
        'lblFrTT
        '
        Me.lblFrTT.BackColor = System.Drawing.Color.Transparent
        Me.lblFrTT.Location = New System.Drawing.Point(809, 425)
        Me.lblFrTT.Name = "lblFrTT"
        Me.lblFrTT.Size = New System.Drawing.Size(14, 12)
        Me.lblFrTT.TabIndex = 578
        '
        'lblMtrTT
        '
        Me.lblMtrTT.BackColor = System.Drawing.Color.Transparent
        Me.lblMtrTT.Location = New System.Drawing.Point(785, 425)
        Me.lblMtrTT.Name = "lblMtrTT"
        Me.lblMtrTT.Size = New System.Drawing.Size(14, 12)
        Me.lblMtrTT.TabIndex = 577
        '
        'lblClassTT
        '
        Me.lblClassTT.BackColor = System.Drawing.Color.Transparent
        Me.lblClassTT.Location = New System.Drawing.Point(722, 424)
        Me.lblClassTT.Name = "lblClassTT"
        Me.lblClassTT.Size = New System.Drawing.Size(50, 13)
        Me.lblClassTT.TabIndex = 576
        '
        'cboTanker2
        '
        Me.cboTanker2.FormattingEnabled = True
        Me.cboTanker2.Location = New System.Drawing.Point(519, 357)
        Me.cboTanker2.Name = "cboTanker2"
        Me.cboTanker2.Size = New System.Drawing.Size(104, 22)
        Me.cboTanker2.TabIndex = 521
        Me.cboTanker2.Visible = False
        '
        'btnTanker2
        '
        Me.btnTanker2.Location = New System.Drawing.Point(623, 356)
        Me.btnTanker2.Name = "btnTanker2"
        Me.btnTanker2.Size = New System.Drawing.Size(45, 22)
        Me.btnTanker2.TabIndex = 522
        Me.btnTanker2.Text = "Select"
        Me.btnTanker2.UseVisualStyleBackColor = True
        Me.btnTanker2.Visible = False
        '
        'btnTanker1
        '
        Me.btnTanker1.Location = New System.Drawing.Point(623, 341)
        Me.btnTanker1.Name = "btnTanker1"
        Me.btnTanker1.Size = New System.Drawing.Size(45, 22)
        Me.btnTanker1.TabIndex = 519
        Me.btnTanker1.Text = "Select"
        Me.btnTanker1.UseVisualStyleBackColor = True
        Me.btnTanker1.Visible = False
        '
        'btnToSpecSel
        '
        Me.btnToSpecSel.Location = New System.Drawing.Point(854, 26)
        Me.btnToSpecSel.Name = "btnToSpecSel"
        Me.btnToSpecSel.Size = New System.Drawing.Size(46, 22)
        Me.btnToSpecSel.TabIndex = 546
        Me.btnToSpecSel.Text = "Select"
        Me.btnToSpecSel.UseVisualStyleBackColor = True
        '
        'txtMtr4
        '
        Me.txtMtr4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMtr4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMtr4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMtr4.Location = New System.Drawing.Point(781, 488)
        Me.txtMtr4.Name = "txtMtr4"
        Me.txtMtr4.Size = New System.Drawing.Size(22, 13)
        Me.txtMtr4.TabIndex = 575
        Me.txtMtr4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMtr3
        '
        Me.txtMtr3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMtr3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMtr3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMtr3.Location = New System.Drawing.Point(781, 472)
        Me.txtMtr3.Name = "txtMtr3"
        Me.txtMtr3.Size = New System.Drawing.Size(22, 13)
        Me.txtMtr3.TabIndex = 574
        Me.txtMtr3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMtr2
        '
        Me.txtMtr2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMtr2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMtr2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMtr2.Location = New System.Drawing.Point(781, 456)
        Me.txtMtr2.Name = "txtMtr2"
        Me.txtMtr2.Size = New System.Drawing.Size(22, 13)
        Me.txtMtr2.TabIndex = 573
        Me.txtMtr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMtr1
        '
        Me.txtMtr1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMtr1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMtr1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMtr1.Location = New System.Drawing.Point(781, 440)
        Me.txtMtr1.Name = "txtMtr1"
        Me.txtMtr1.Size = New System.Drawing.Size(22, 13)
        Me.txtMtr1.TabIndex = 572
        Me.txtMtr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFr4
        '
        Me.txtFr4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFr4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFr4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFr4.Location = New System.Drawing.Point(805, 488)
        Me.txtFr4.Name = "txtFr4"
        Me.txtFr4.Size = New System.Drawing.Size(22, 13)
        Me.txtFr4.TabIndex = 571
        Me.txtFr4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFr3
        '
        Me.txtFr3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFr3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFr3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFr3.Location = New System.Drawing.Point(805, 472)
        Me.txtFr3.Name = "txtFr3"
        Me.txtFr3.Size = New System.Drawing.Size(22, 13)
        Me.txtFr3.TabIndex = 570
        Me.txtFr3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFr2
        '
        Me.txtFr2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFr2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFr2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFr2.Location = New System.Drawing.Point(805, 456)
        Me.txtFr2.Name = "txtFr2"
        Me.txtFr2.Size = New System.Drawing.Size(22, 13)
        Me.txtFr2.TabIndex = 569
        Me.txtFr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFr1
        '
        Me.txtFr1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFr1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFr1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFr1.Location = New System.Drawing.Point(805, 440)
        Me.txtFr1.Name = "txtFr1"
        Me.txtFr1.Size = New System.Drawing.Size(22, 13)
        Me.txtFr1.TabIndex = 568
        Me.txtFr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDor4
        '
        Me.txtDor4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDor4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDor4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDor4.Location = New System.Drawing.Point(876, 488)
        Me.txtDor4.Name = "txtDor4"
        Me.txtDor4.Size = New System.Drawing.Size(22, 13)
        Me.txtDor4.TabIndex = 567
        Me.txtDor4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDor3
        '
        Me.txtDor3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDor3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDor3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDor3.Location = New System.Drawing.Point(876, 472)
        Me.txtDor3.Name = "txtDor3"
        Me.txtDor3.Size = New System.Drawing.Size(22, 13)
        Me.txtDor3.TabIndex = 566
        Me.txtDor3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDor2
        '
        Me.txtDor2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDor2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDor2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDor2.Location = New System.Drawing.Point(876, 456)
        Me.txtDor2.Name = "txtDor2"
        Me.txtDor2.Size = New System.Drawing.Size(22, 13)
        Me.txtDor2.TabIndex = 565
        Me.txtDor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDor1
        '
        Me.txtDor1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDor1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDor1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDor1.Location = New System.Drawing.Point(876, 440)
        Me.txtDor1.Name = "txtDor1"
        Me.txtDor1.Size = New System.Drawing.Size(22, 13)
        Me.txtDor1.TabIndex = 564
        Me.txtDor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDr4
        '
        Me.txtDr4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDr4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDr4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDr4.Location = New System.Drawing.Point(852, 488)
        Me.txtDr4.Name = "txtDr4"
        Me.txtDr4.Size = New System.Drawing.Size(22, 13)
        Me.txtDr4.TabIndex = 563
        Me.txtDr4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDr3
        '
        Me.txtDr3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDr3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDr3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDr3.Location = New System.Drawing.Point(852, 472)
        Me.txtDr3.Name = "txtDr3"
        Me.txtDr3.Size = New System.Drawing.Size(22, 13)
        Me.txtDr3.TabIndex = 562
        Me.txtDr3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDr2
        '
        Me.txtDr2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDr2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDr2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDr2.Location = New System.Drawing.Point(852, 456)
        Me.txtDr2.Name = "txtDr2"
        Me.txtDr2.Size = New System.Drawing.Size(22, 13)
        Me.txtDr2.TabIndex = 561
        Me.txtDr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDr1
        '
        Me.txtDr1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDr1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDr1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDr1.Location = New System.Drawing.Point(852, 440)
        Me.txtDr1.Name = "txtDr1"
        Me.txtDr1.Size = New System.Drawing.Size(22, 13)
        Me.txtDr1.TabIndex = 560
        Me.txtDr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMar4
        '
        Me.txtMar4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMar4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMar4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMar4.Location = New System.Drawing.Point(830, 488)
        Me.txtMar4.Name = "txtMar4"
        Me.txtMar4.Size = New System.Drawing.Size(20, 13)
        Me.txtMar4.TabIndex = 559
        Me.txtMar4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMar3
        '
        Me.txtMar3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMar3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMar3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMar3.Location = New System.Drawing.Point(830, 472)
        Me.txtMar3.Name = "txtMar3"
        Me.txtMar3.Size = New System.Drawing.Size(20, 13)
        Me.txtMar3.TabIndex = 558
        Me.txtMar3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMar2
        '
        Me.txtMar2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMar2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMar2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMar2.Location = New System.Drawing.Point(830, 456)
        Me.txtMar2.Name = "txtMar2"
        Me.txtMar2.Size = New System.Drawing.Size(20, 13)
        Me.txtMar2.TabIndex = 557
        Me.txtMar2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMar1
        '
        Me.txtMar1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMar1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMar1.Location = New System.Drawing.Point(830, 440)
        Me.txtMar1.Name = "txtMar1"
        Me.txtMar1.Size = New System.Drawing.Size(20, 13)
        Me.txtMar1.TabIndex = 556
        Me.txtMar1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtClass4
        '
        Me.txtClass4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtClass4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtClass4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClass4.Location = New System.Drawing.Point(712, 488)
        Me.txtClass4.Name = "txtClass4"
        Me.txtClass4.Size = New System.Drawing.Size(68, 13)
        Me.txtClass4.TabIndex = 555
        '
        'txtClass3
        '
        Me.txtClass3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtClass3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtClass3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClass3.Location = New System.Drawing.Point(712, 472)
        Me.txtClass3.Name = "txtClass3"
        Me.txtClass3.Size = New System.Drawing.Size(68, 13)
        Me.txtClass3.TabIndex = 554
        '
        'txtClass2
        '
        Me.txtClass2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtClass2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtClass2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClass2.Location = New System.Drawing.Point(712, 456)
        Me.txtClass2.Name = "txtClass2"
        Me.txtClass2.Size = New System.Drawing.Size(68, 13)
        Me.txtClass2.TabIndex = 553
        '
        'txtClass1
        '
        Me.txtClass1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtClass1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtClass1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClass1.Location = New System.Drawing.Point(712, 440)
        Me.txtClass1.Name = "txtClass1"
        Me.txtClass1.Size = New System.Drawing.Size(68, 13)
        Me.txtClass1.TabIndex = 552
        '
        'txtWing4_Mode23
        '
        Me.txtWing4_Mode23.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing4_Mode23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing4_Mode23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing4_Mode23.Location = New System.Drawing.Point(399, 172)
        Me.txtWing4_Mode23.Name = "txtWing4_Mode23"
        Me.txtWing4_Mode23.Size = New System.Drawing.Size(44, 13)
        Me.txtWing4_Mode23.TabIndex = 551
        '
        'txtElement_Mode23
        '
        Me.txtElement_Mode23.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtElement_Mode23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtElement_Mode23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElement_Mode23.Location = New System.Drawing.Point(399, 157)
        Me.txtElement_Mode23.Name = "txtElement_Mode23"
        Me.txtElement_Mode23.Size = New System.Drawing.Size(44, 13)
        Me.txtElement_Mode23.TabIndex = 550
        '
        'txtWing1_Mode23
        '
        Me.txtWing1_Mode23.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing1_Mode23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing1_Mode23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing1_Mode23.Location = New System.Drawing.Point(399, 141)
        Me.txtWing1_Mode23.Name = "txtWing1_Mode23"
        Me.txtWing1_Mode23.Size = New System.Drawing.Size(44, 13)
        Me.txtWing1_Mode23.TabIndex = 549
        '
        'txtLead_Mode23
        '
        Me.txtLead_Mode23.BackColor = System.Drawing.Color.PaleGoldenrod
    End Sub

End Class
