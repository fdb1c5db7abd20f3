Partial Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        '
        'txtFormation12
        '
        Me.txtFormation12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation12.Location = New System.Drawing.Point(400, 471)
        Me.txtFormation12.Name = "txtFormation12"
        Me.txtFormation12.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation12.TabIndex = 101
        '
        'txtFormation11
        '
        Me.txtFormation11.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation11.Location = New System.Drawing.Point(400, 456)
        Me.txtFormation11.Name = "txtFormation11"
        Me.txtFormation11.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation11.TabIndex = 100
        '
        'txtFormation10
        '
        Me.txtFormation10.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation10.Location = New System.Drawing.Point(400, 440)
        Me.txtFormation10.Name = "txtFormation10"
        Me.txtFormation10.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation10.TabIndex = 99
        '
        'txtFormation9
        '
        Me.txtFormation9.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation9.Location = New System.Drawing.Point(400, 424)
        Me.txtFormation9.Name = "txtFormation9"
        Me.txtFormation9.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation9.TabIndex = 98
        '
        'txtFormation8
        '
        Me.txtFormation8.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation8.Location = New System.Drawing.Point(400, 408)
        Me.txtFormation8.Name = "txtFormation8"
        Me.txtFormation8.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation8.TabIndex = 97
        '
        'txtFormation7
        '
        Me.txtFormation7.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation7.Location = New System.Drawing.Point(400, 393)
        Me.txtFormation7.Name = "txtFormation7"
        Me.txtFormation7.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation7.TabIndex = 96
        '
        'txtFormation6
        '
        Me.txtFormation6.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation6.Location = New System.Drawing.Point(400, 377)
        Me.txtFormation6.Name = "txtFormation6"
        Me.txtFormation6.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation6.TabIndex = 95
        '
        'txtFormation5
        '
        Me.txtFormation5.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation5.Location = New System.Drawing.Point(400, 361)
        Me.txtFormation5.Name = "txtFormation5"
        Me.txtFormation5.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation5.TabIndex = 94
        '
        'txtFormation4
        '
        Me.txtFormation4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation4.Location = New System.Drawing.Point(400, 345)
        Me.txtFormation4.Name = "txtFormation4"
        Me.txtFormation4.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation4.TabIndex = 93
        '
        'txtFormation3
        '
        Me.txtFormation3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation3.Location = New System.Drawing.Point(400, 330)
        Me.txtFormation3.Name = "txtFormation3"
        Me.txtFormation3.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation3.TabIndex = 92
        '
        'txtFormation2
        '
        Me.txtFormation2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation2.Location = New System.Drawing.Point(400, 314)
        Me.txtFormation2.Name = "txtFormation2"
        Me.txtFormation2.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation2.TabIndex = 91
        '
        'txtFormation1
        '
        Me.txtFormation1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation1.Location = New System.Drawing.Point(400, 299)
        Me.txtFormation1.Name = "txtFormation1"
        Me.txtFormation1.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation1.TabIndex = 90
        '
        'txtWing4_Lnd
        '
        Me.txtWing4_Lnd.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing4_Lnd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing4_Lnd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing4_Lnd.Location = New System.Drawing.Point(311, 172)
        Me.txtWing4_Lnd.Name = "txtWing4_Lnd"
        Me.txtWing4_Lnd.Size = New System.Drawing.Size(41, 13)
        Me.txtWing4_Lnd.TabIndex = 22
        '
        'txtWing4_TO
        '
        Me.txtWing4_TO.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing4_TO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing4_TO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing4_TO.Location = New System.Drawing.Point(268, 172)
        Me.txtWing4_TO.Name = "txtWing4_TO"
        Me.txtWing4_TO.Size = New System.Drawing.Size(41, 13)
        Me.txtWing4_TO.TabIndex = 18
        '
        'txtElement_Lnd
        '
        Me.txtElement_Lnd.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtElement_Lnd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtElement_Lnd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElement_Lnd.Location = New System.Drawing.Point(311, 157)
        Me.txtElement_Lnd.Name = "txtElement_Lnd"
        Me.txtElement_Lnd.Size = New System.Drawing.Size(41, 13)
        Me.txtElement_Lnd.TabIndex = 21
        '
        'txtElement_TO
        '
        Me.txtElement_TO.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtElement_TO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtElement_TO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElement_TO.Location = New System.Drawing.Point(268, 157)
        Me.txtElement_TO.Name = "txtElement_TO"
        Me.txtElement_TO.Size = New System.Drawing.Size(41, 13)
        Me.txtElement_TO.TabIndex = 17
        '
        'txtWing1_Lnd
        '
        Me.txtWing1_Lnd.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing1_Lnd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing1_Lnd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing1_Lnd.Location = New System.Drawing.Point(311, 141)
        Me.txtWing1_Lnd.Name = "txtWing1_Lnd"
        Me.txtWing1_Lnd.Size = New System.Drawing.Size(41, 13)
        Me.txtWing1_Lnd.TabIndex = 20
        '
        'txtWing1_TO
        '
        Me.txtWing1_TO.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing1_TO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing1_TO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing1_TO.Location = New System.Drawing.Point(268, 141)
        Me.txtWing1_TO.Name = "txtWing1_TO"
        Me.txtWing1_TO.Size = New System.Drawing.Size(41, 13)
        Me.txtWing1_TO.TabIndex = 16
        '
        'txtLead_Lnd
        '
        Me.txtLead_Lnd.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLead_Lnd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLead_Lnd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLead_Lnd.Location = New System.Drawing.Point(311, 126)
        Me.txtLead_Lnd.Name = "txtLead_Lnd"
        Me.txtLead_Lnd.Size = New System.Drawing.Size(41, 13)
        Me.txtLead_Lnd.TabIndex = 19
        '
        'txtLead_TO
        '
        Me.txtLead_TO.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLead_TO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLead_TO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLead_TO.Location = New System.Drawing.Point(268, 126)
        Me.txtLead_TO.Name = "txtLead_TO"
        Me.txtLead_TO.Size = New System.Drawing.Size(41, 13)
        Me.txtLead_TO.TabIndex = 15
        '
        'txtWing4_TCN
        '
        Me.txtWing4_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing4_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing4_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing4_TCN.Location = New System.Drawing.Point(224, 172)
        Me.txtWing4_TCN.Name = "txtWing4_TCN"
        Me.txtWing4_TCN.Size = New System.Drawing.Size(41, 13)
        Me.txtWing4_TCN.TabIndex = 14
        '
        'txtElement_TCN
        '
        Me.txtElement_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtElement_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtElement_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElement_TCN.Location = New System.Drawing.Point(224, 157)
        Me.txtElement_TCN.Name = "txtElement_TCN"
        Me.txtElement_TCN.Size = New System.Drawing.Size(41, 13)
        Me.txtElement_TCN.TabIndex = 13
        '
        'txtWing1_TCN
        '
        Me.txtWing1_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing1_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing1_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing1_TCN.Location = New System.Drawing.Point(224, 141)
        Me.txtWing1_TCN.Name = "txtWing1_TCN"
        Me.txtWing1_TCN.Size = New System.Drawing.Size(41, 13)
        Me.txtWing1_TCN.TabIndex = 12
        '
        'txtLead_TCN
        '
        Me.txtLead_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLead_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLead_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLead_TCN.Location = New System.Drawing.Point(224, 126)
        Me.txtLead_TCN.Name = "txtLead_TCN"
        Me.txtLead_TCN.Size = New System.Drawing.Size(41, 13)
        Me.txtLead_TCN.TabIndex = 11
        '
        'txtTCN_5
        '
        Me.txtTCN_5.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTCN_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTCN_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCN_5.Location = New System.Drawing.Point(311, 268)
        Me.txtTCN_5.Name = "txtTCN_5"
        Me.txtTCN_5.Size = New System.Drawing.Size(41, 13)
        Me.txtTCN_5.TabIndex = 54
        '
        'txtTCN_4
        '
        Me.txtTCN_4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTCN_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTCN_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCN_4.Location = New System.Drawing.Point(311, 252)
        Me.txtTCN_4.Name = "txtTCN_4"
        Me.txtTCN_4.Size = New System.Drawing.Size(41, 13)
        Me.txtTCN_4.TabIndex = 53
        '
        'txtTCN_3
        '
        Me.txtTCN_3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTCN_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTCN_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCN_3.Location = New System.Drawing.Point(311, 236)
        Me.txtTCN_3.Name = "txtTCN_3"
        Me.txtTCN_3.Size = New System.Drawing.Size(41, 13)
        Me.txtTCN_3.TabIndex = 52
        '
        'txtTCN_2
        '
        Me.txtTCN_2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTCN_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTCN_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCN_2.Location = New System.Drawing.Point(311, 220)
        Me.txtTCN_2.Name = "txtTCN_2"
        Me.txtTCN_2.Size = New System.Drawing.Size(41, 13)
        Me.txtTCN_2.TabIndex = 51
        '
        'txtTCN_1
        '
        Me.txtTCN_1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTCN_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTCN_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCN_1.Location = New System.Drawing.Point(311, 204)
        Me.txtTCN_1.Name = "txtTCN_1"
        Me.txtTCN_1.Size = New System.Drawing.Size(41, 13)
        Me.txtTCN_1.TabIndex = 50
        '
        'lblAC5
        '
        Me.lblAC5.AutoEllipsis = True
        Me.lblAC5.BackColor = System.Drawing.Color.Transparent
        Me.lblAC5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC5.Location = New System.Drawing.Point(103, 268)
        Me.lblAC5.Name = "lblAC5"
        Me.lblAC5.Size = New System.Drawing.Size(78, 12)
        Me.lblAC5.TabIndex = 144
        Me.lblAC5.Text = "AC5"
        Me.lblAC5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'rbnCallsign5
        '
        Me.rbnCallsign5.BackColor = System.Drawing.Color.Transparent
        Me.rbnCallsign5.Location = New System.Drawing.Point(16, 265)
        Me.rbnCallsign5.Name = "rbnCallsign5"
        Me.rbnCallsign5.Size = New System.Drawing.Size(84, 18)
        Me.rbnCallsign5.TabIndex = 143
        Me.rbnCallsign5.TabStop = True
        Me.rbnCallsign5.Text = "C5"
        Me.rbnCallsign5.UseVisualStyleBackColor = False
        '
        'rbnCallsign4
        '
        Me.rbnCallsign4.BackColor = System.Drawing.Color.Transparent
        Me.rbnCallsign4.Location = New System.Drawing.Point(16, 250)
        Me.rbnCallsign4.Name = "rbnCallsign4"
        Me.rbnCallsign4.Size = New System.Drawing.Size(84, 18)
        Me.rbnCallsign4.TabIndex = 142
        Me.rbnCallsign4.TabStop = True
        Me.rbnCallsign4.Text = "C4"
        Me.rbnCallsign4.UseVisualStyleBackColor = False
        '
        'rbnCallsign3
        '
        Me.rbnCallsign3.BackColor = System.Drawing.Color.Transparent
        Me.rbnCallsign3.Location = New System.Drawing.Point(16, 234)
        Me.rbnCallsign3.Name = "rbnCallsign3"
        Me.rbnCallsign3.Size = New System.Drawing.Size(84, 18)
        Me.rbnCallsign3.TabIndex = 141
        Me.rbnCallsign3.TabStop = True
        Me.rbnCallsign3.Text = "C3"
        Me.rbnCallsign3.UseVisualStyleBackColor = False
        '
        'rbnCallsign2
        '
        Me.rbnCallsign2.BackColor = System.Drawing.Color.Transparent
        Me.rbnCallsign2.Location = New System.Drawing.Point(16, 218)
        Me.rbnCallsign2.Name = "rbnCallsign2"
        Me.rbnCallsign2.Size = New System.Drawing.Size(84, 18)
        Me.rbnCallsign2.TabIndex = 140
        Me.rbnCallsign2.TabStop = True
        Me.rbnCallsign2.Text = "C2"
        Me.rbnCallsign2.UseVisualStyleBackColor = False
        '
        'rbnCallsign1
        '
        Me.rbnCallsign1.BackColor = System.Drawing.Color.Transparent
        Me.rbnCallsign1.Location = New System.Drawing.Point(16, 202)
        Me.rbnCallsign1.Name = "rbnCallsign1"
        Me.rbnCallsign1.Size = New System.Drawing.Size(84, 18)
        Me.rbnCallsign1.TabIndex = 139
        Me.rbnCallsign1.TabStop = True
        Me.rbnCallsign1.Text = "C1"
        Me.rbnCallsign1.UseVisualStyleBackColor = False
        '
        'lblWing4
        '
        Me.lblWing4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblWing4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWing4.Location = New System.Drawing.Point(60, 172)
        Me.lblWing4.Name = "lblWing4"
        Me.lblWing4.Size = New System.Drawing.Size(117, 13)
        Me.lblWing4.TabIndex = 134
        Me.lblWing4.Text = "Wing4"
        '
        'lblElement
        '
        Me.lblElement.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblElement.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElement.Location = New System.Drawing.Point(60, 157)
        Me.lblElement.Name = "lblElement"
        Me.lblElement.Size = New System.Drawing.Size(117, 13)
        Me.lblElement.TabIndex = 133
        Me.lblElement.Text = "Element"
        '
        'lblWing1
        '
        Me.lblWing1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblWing1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWing1.Location = New System.Drawing.Point(60, 141)
        Me.lblWing1.Name = "lblWing1"
        Me.lblWing1.Size = New System.Drawing.Size(117, 13)
        Me.lblWing1.TabIndex = 132
        Me.lblWing1.Text = "Wing1"
        '
        'lblLead
        '
        Me.lblLead.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblLead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLead.Location = New System.Drawing.Point(60, 126)
        Me.lblLead.Name = "lblLead"
        Me.lblLead.Size = New System.Drawing.Size(117, 13)
        Me.lblLead.TabIndex = 131
        Me.lblLead.Text = "Lead"
        '
        'lblALTN_VHF
        '
        Me.lblALTN_VHF.BackColor = System.Drawing.Color.White
        Me.lblALTN_VHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblALTN_VHF.Location = New System.Drawing.Point(268, 94)
        Me.lblALTN_VHF.Name = "lblALTN_VHF"
        Me.lblALTN_VHF.Size = New System.Drawing.Size(41, 13)
        Me.lblALTN_VHF.TabIndex = 130
        Me.lblALTN_VHF.Text = "AltnV"
        Me.lblALTN_VHF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblARR_VHF
        '
        Me.lblARR_VHF.BackColor = System.Drawing.Color.White
        Me.lblARR_VHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblARR_VHF.Location = New System.Drawing.Point(268, 79)
        Me.lblARR_VHF.Name = "lblARR_VHF"
        Me.lblARR_VHF.Size = New System.Drawing.Size(41, 13)
        Me.lblARR_VHF.TabIndex = 129
        Me.lblARR_VHF.Text = "ArrV"
        Me.lblARR_VHF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDEP_VHF
        '
        Me.lblDEP_VHF.BackColor = System.Drawing.Color.White
        Me.lblDEP_VHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEP_VHF.Location = New System.Drawing.Point(268, 63)
        Me.lblDEP_VHF.Name = "lblDEP_VHF"
        Me.lblDEP_VHF.Size = New System.Drawing.Size(41, 13)
        Me.lblDEP_VHF.TabIndex = 128
        Me.lblDEP_VHF.Text = "DepV"
        Me.lblDEP_VHF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblALTN_UHF
        '
        Me.lblALTN_UHF.BackColor = System.Drawing.Color.White
        Me.lblALTN_UHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblALTN_UHF.Location = New System.Drawing.Point(224, 94)
        Me.lblALTN_UHF.Name = "lblALTN_UHF"
        Me.lblALTN_UHF.Size = New System.Drawing.Size(41, 13)
        Me.lblALTN_UHF.TabIndex = 127
        Me.lblALTN_UHF.Text = "AltnU"
        Me.lblALTN_UHF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblARR_UHF
        '
        Me.lblARR_UHF.BackColor = System.Drawing.Color.White
        Me.lblARR_UHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblARR_UHF.Location = New System.Drawing.Point(224, 79)
        Me.lblARR_UHF.Name = "lblARR_UHF"
        Me.lblARR_UHF.Size = New System.Drawing.Size(41, 13)
        Me.lblARR_UHF.TabIndex = 126
        Me.lblARR_UHF.Text = "ArrU"
        Me.lblARR_UHF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDEP_UHF
        '
        Me.lblDEP_UHF.BackColor = System.Drawing.Color.White
        Me.lblDEP_UHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEP_UHF.Location = New System.Drawing.Point(224, 63)
        Me.lblDEP_UHF.Name = "lblDEP_UHF"
        Me.lblDEP_UHF.Size = New System.Drawing.Size(41, 13)
        Me.lblDEP_UHF.TabIndex = 125
        Me.lblDEP_UHF.Text = "DepU"
        Me.lblDEP_UHF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAltnElv
        '
        Me.lblAltnElv.BackColor = System.Drawing.Color.White
        Me.lblAltnElv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltnElv.Location = New System.Drawing.Point(311, 94)
        Me.lblAltnElv.Name = "lblAltnElv"
        Me.lblAltnElv.Size = New System.Drawing.Size(41, 13)
        Me.lblAltnElv.TabIndex = 124
        Me.lblAltnElv.Text = "AltnElv"
        Me.lblAltnElv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblArrElv
        '
        Me.lblArrElv.BackColor = System.Drawing.Color.White
        Me.lblArrElv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrElv.Location = New System.Drawing.Point(311, 79)
        Me.lblArrElv.Name = "lblArrElv"
        Me.lblArrElv.Size = New System.Drawing.Size(41, 13)
        Me.lblArrElv.TabIndex = 123
        Me.lblArrElv.Text = "ArrElv"
        Me.lblArrElv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDepElv
        '
        Me.lblDepElv.BackColor = System.Drawing.Color.White
        Me.lblDepElv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepElv.Location = New System.Drawing.Point(311, 63)
        Me.lblDepElv.Name = "lblDepElv"
        Me.lblDepElv.Size = New System.Drawing.Size(41, 13)
        Me.lblDepElv.TabIndex = 122
        Me.lblDepElv.Text = "DepElv"
        Me.lblDepElv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAltnTCN
        '
        Me.lblAltnTCN.BackColor = System.Drawing.Color.White
        Me.lblAltnTCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltnTCN.Location = New System.Drawing.Point(180, 94)
        Me.lblAltnTCN.Name = "lblAltnTCN"
        Me.lblAltnTCN.Size = New System.Drawing.Size(41, 13)
        Me.lblAltnTCN.TabIndex = 121
        Me.lblAltnTCN.Text = "Altn_T"
        Me.lblAltnTCN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblArrTCN
        '
        Me.lblArrTCN.BackColor = System.Drawing.Color.White
        Me.lblArrTCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrTCN.Location = New System.Drawing.Point(180, 79)
        Me.lblArrTCN.Name = "lblArrTCN"
        Me.lblArrTCN.Size = New System.Drawing.Size(41, 13)
        Me.lblArrTCN.TabIndex = 120
        Me.lblArrTCN.Text = "Arr_T"
        Me.lblArrTCN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDepTCN
        '
        Me.lblDepTCN.BackColor = System.Drawing.Color.White
        Me.lblDepTCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepTCN.Location = New System.Drawing.Point(180, 63)
        Me.lblDepTCN.Name = "lblDepTCN"
        Me.lblDepTCN.Size = New System.Drawing.Size(41, 13)
        Me.lblDepTCN.TabIndex = 119
        Me.lblDepTCN.Text = "Dep_T"
        Me.lblDepTCN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAltnName
        '
        Me.lblAltnName.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblAltnName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltnName.Location = New System.Drawing.Point(59, 94)
        Me.lblAltnName.Name = "lblAltnName"
        Me.lblAltnName.Size = New System.Drawing.Size(117, 13)
        Me.lblAltnName.TabIndex = 118
        Me.lblAltnName.Text = "AltnName"
        '
        'lblArrName
        '
        Me.lblArrName.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblArrName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrName.Location = New System.Drawing.Point(59, 79)
        Me.lblArrName.Name = "lblArrName"
        Me.lblArrName.Size = New System.Drawing.Size(117, 13)
        Me.lblArrName.TabIndex = 117
        Me.lblArrName.Text = "ArrName"
        '
        'lblDepName
        '
        Me.lblDepName.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblDepName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepName.Location = New System.Drawing.Point(59, 63)
        Me.lblDepName.Name = "lblDepName"
        Me.lblDepName.Size = New System.Drawing.Size(117, 13)
        Me.lblDepName.TabIndex = 116
        Me.lblDepName.Text = "DepName"
        '
        'lblCallsign1
        '
        Me.lblCallsign1.BackColor = System.Drawing.Color.White
        Me.lblCallsign1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallsign1.Location = New System.Drawing.Point(556, 16)
        Me.lblCallsign1.Name = "lblCallsign1"
        Me.lblCallsign1.Size = New System.Drawing.Size(60, 12)
        Me.lblCallsign1.TabIndex = 115
        Me.lblCallsign1.Text = "C1"
        Me.lblCallsign1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblP_Task2
        '
        Me.lblP_Task2.BackColor = System.Drawing.Color.Transparent
        Me.lblP_Task2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP_Task2.Location = New System.Drawing.Point(356, 220)
        Me.lblP_Task2.Name = "lblP_Task2"
        Me.lblP_Task2.Size = New System.Drawing.Size(100, 13)
        Me.lblP_Task2.TabIndex = 111
        Me.lblP_Task2.Text = "T2"
        '
        'lblP_Task1
        '
        Me.lblP_Task1.BackColor = System.Drawing.Color.Transparent
        Me.lblP_Task1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP_Task1.Location = New System.Drawing.Point(356, 204)
        Me.lblP_Task1.Name = "lblP_Task1"
        Me.lblP_Task1.Size = New System.Drawing.Size(100, 13)
        Me.lblP_Task1.TabIndex = 110
        Me.lblP_Task1.Text = "T1"
        '
        'lblAC4
        '
        Me.lblAC4.AutoEllipsis = True
        Me.lblAC4.BackColor = System.Drawing.Color.Transparent
        Me.lblAC4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC4.Location = New System.Drawing.Point(103, 252)
        Me.lblAC4.Name = "lblAC4"
        Me.lblAC4.Size = New System.Drawing.Size(78, 12)
        Me.lblAC4.TabIndex = 109
        Me.lblAC4.Text = "AC4"
        Me.lblAC4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAC3
        '
        Me.lblAC3.AutoEllipsis = True
        Me.lblAC3.BackColor = System.Drawing.Color.Transparent
        Me.lblAC3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC3.Location = New System.Drawing.Point(103, 236)
        Me.lblAC3.Name = "lblAC3"
        Me.lblAC3.Size = New System.Drawing.Size(78, 12)
        Me.lblAC3.TabIndex = 108
        Me.lblAC3.Text = "AC3"
        Me.lblAC3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAC2
        '
        Me.lblAC2.AutoEllipsis = True
        Me.lblAC2.BackColor = System.Drawing.Color.Transparent
        Me.lblAC2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC2.Location = New System.Drawing.Point(103, 221)
        Me.lblAC2.Name = "lblAC2"
        Me.lblAC2.Size = New System.Drawing.Size(78, 12)
        Me.lblAC2.TabIndex = 107
        Me.lblAC2.Text = "AC2"
        Me.lblAC2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAlt24
        '
        Me.lblAlt24.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt24.Location = New System.Drawing.Point(312, 661)
        Me.lblAlt24.Name = "lblAlt24"
        Me.lblAlt24.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt24.TabIndex = 71
        Me.lblAlt24.Text = "lblAlt24"
        Me.lblAlt24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt23
        '
        Me.lblAlt23.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt23.Location = New System.Drawing.Point(312, 645)
        Me.lblAlt23.Name = "lblAlt23"
        Me.lblAlt23.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt23.TabIndex = 70
        Me.lblAlt23.Text = "lblAlt23"
        Me.lblAlt23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt22
        '
        Me.lblAlt22.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt22.Location = New System.Drawing.Point(312, 630)
        Me.lblAlt22.Name = "lblAlt22"
        Me.lblAlt22.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt22.TabIndex = 69
        Me.lblAlt22.Text = "lblAlt22"
        Me.lblAlt22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt21
        '
        Me.lblAlt21.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt21.Location = New System.Drawing.Point(312, 613)
        Me.lblAlt21.Name = "lblAlt21"
        Me.lblAlt21.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt21.TabIndex = 68
        Me.lblAlt21.Text = "lblAlt21"
        Me.lblAlt21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt20
        '
        Me.lblAlt20.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt20.Location = New System.Drawing.Point(312, 598)
        Me.lblAlt20.Name = "lblAlt20"
        Me.lblAlt20.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt20.TabIndex = 67
        Me.lblAlt20.Text = "lblAlt20"
        Me.lblAlt20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt19
        '
        Me.lblAlt19.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt19.Location = New System.Drawing.Point(312, 582)
        Me.lblAlt19.Name = "lblAlt19"
        Me.lblAlt19.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt19.TabIndex = 66
        Me.lblAlt19.Text = "lblAlt19"
        Me.lblAlt19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt18
        '
        Me.lblAlt18.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt18.Location = New System.Drawing.Point(312, 567)
        Me.lblAlt18.Name = "lblAlt18"
        Me.lblAlt18.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt18.TabIndex = 65
        Me.lblAlt18.Text = "lblAlt18"
        Me.lblAlt18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt17
        '
        Me.lblAlt17.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt17.Location = New System.Drawing.Point(312, 551)
        Me.lblAlt17.Name = "lblAlt17"
        Me.lblAlt17.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt17.TabIndex = 64
        Me.lblAlt17.Text = "lblAlt17"
        Me.lblAlt17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt16
        '
        Me.lblAlt16.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt16.Location = New System.Drawing.Point(312, 535)
        Me.lblAlt16.Name = "lblAlt16"
        Me.lblAlt16.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt16.TabIndex = 63
        Me.lblAlt16.Text = "lblAlt16"
        Me.lblAlt16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt15
        '
        Me.lblAlt15.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt15.Location = New System.Drawing.Point(312, 519)
        Me.lblAlt15.Name = "lblAlt15"
        Me.lblAlt15.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt15.TabIndex = 62
        Me.lblAlt15.Text = "lblAlt15"
        Me.lblAlt15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt14
        '
        Me.lblAlt14.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt14.Location = New System.Drawing.Point(312, 503)
        Me.lblAlt14.Name = "lblAlt14"
        Me.lblAlt14.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt14.TabIndex = 61
        Me.lblAlt14.Text = "lblAlt14"
        Me.lblAlt14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt13
        '
        Me.lblAlt13.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt13.Location = New System.Drawing.Point(312, 487)
        Me.lblAlt13.Name = "lblAlt13"
        Me.lblAlt13.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt13.TabIndex = 60
        Me.lblAlt13.Text = "lblAlt13"
        Me.lblAlt13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt12
        '
        Me.lblAlt12.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt12.Location = New System.Drawing.Point(312, 471)
        Me.lblAlt12.Name = "lblAlt12"
        Me.lblAlt12.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt12.TabIndex = 59
        Me.lblAlt12.Text = "lblAlt12"
        Me.lblAlt12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt11
        '
        Me.lblAlt11.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt11.Location = New System.Drawing.Point(312, 456)
        Me.lblAlt11.Name = "lblAlt11"
        Me.lblAlt11.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt11.TabIndex = 58
        Me.lblAlt11.Text = "lblAlt11"
        Me.lblAlt11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt10
        '
        Me.lblAlt10.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt10.Location = New System.Drawing.Point(312, 440)
        Me.lblAlt10.Name = "lblAlt10"
        Me.lblAlt10.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt10.TabIndex = 57
        Me.lblAlt10.Text = "lblAlt10"
        Me.lblAlt10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt9
        '
        Me.lblAlt9.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt9.Location = New System.Drawing.Point(312, 424)
        Me.lblAlt9.Name = "lblAlt9"
        Me.lblAlt9.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt9.TabIndex = 56
        Me.lblAlt9.Text = "lblAlt9"
        Me.lblAlt9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt8
        '
        Me.lblAlt8.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt8.Location = New System.Drawing.Point(312, 408)
        Me.lblAlt8.Name = "lblAlt8"
        Me.lblAlt8.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt8.TabIndex = 55
        Me.lblAlt8.Text = "lblAlt8"
        Me.lblAlt8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt7
        '
        Me.lblAlt7.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt7.Location = New System.Drawing.Point(312, 393)
        Me.lblAlt7.Name = "lblAlt7"
        Me.lblAlt7.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt7.TabIndex = 54
        Me.lblAlt7.Text = "lblAlt7"
        Me.lblAlt7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt6
        '
        Me.lblAlt6.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt6.Location = New System.Drawing.Point(312, 377)
        Me.lblAlt6.Name = "lblAlt6"
        Me.lblAlt6.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt6.TabIndex = 53
        Me.lblAlt6.Text = "lblAlt6"
        Me.lblAlt6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt5
        '
        Me.lblAlt5.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt5.Location = New System.Drawing.Point(312, 361)
        Me.lblAlt5.Name = "lblAlt5"
        Me.lblAlt5.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt5.TabIndex = 52
        Me.lblAlt5.Text = "lblAlt5"
        Me.lblAlt5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt4
        '
        Me.lblAlt4.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt4.Location = New System.Drawing.Point(312, 345)
        Me.lblAlt4.Name = "lblAlt4"
        Me.lblAlt4.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt4.TabIndex = 51
        Me.lblAlt4.Text = "lblAlt4"
        Me.lblAlt4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt3
        '
        Me.lblAlt3.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt3.Location = New System.Drawing.Point(312, 330)
        Me.lblAlt3.Name = "lblAlt3"
        Me.lblAlt3.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt3.TabIndex = 50
        Me.lblAlt3.Text = "lblAlt3"
        Me.lblAlt3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt2
        '
        Me.lblAlt2.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt2.Location = New System.Drawing.Point(312, 314)
        Me.lblAlt2.Name = "lblAlt2"
        Me.lblAlt2.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt2.TabIndex = 49
        Me.lblAlt2.Text = "lblAlt2"
        Me.lblAlt2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAlt1
        '
        Me.lblAlt1.BackColor = System.Drawing.Color.Transparent
        Me.lblAlt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlt1.Location = New System.Drawing.Point(312, 299)
        Me.lblAlt1.Name = "lblAlt1"
        Me.lblAlt1.Size = New System.Drawing.Size(40, 12)
        Me.lblAlt1.TabIndex = 48
        Me.lblAlt1.Text = "lblAlt1"
        Me.lblAlt1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction24
        '
        Me.lblAction24.BackColor = System.Drawing.Color.Transparent
        Me.lblAction24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction24.Location = New System.Drawing.Point(44, 661)
        Me.lblAction24.Name = "lblAction24"
        Me.lblAction24.Size = New System.Drawing.Size(56, 12)
        Me.lblAction24.TabIndex = 23
        Me.lblAction24.Text = "lblAction24"
        Me.lblAction24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction23
        '
        Me.lblAction23.BackColor = System.Drawing.Color.Transparent
        Me.lblAction23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction23.Location = New System.Drawing.Point(44, 645)
        Me.lblAction23.Name = "lblAction23"
        Me.lblAction23.Size = New System.Drawing.Size(56, 12)
        Me.lblAction23.TabIndex = 22
        Me.lblAction23.Text = "lblAction23"
        Me.lblAction23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction22
        '
        Me.lblAction22.BackColor = System.Drawing.Color.Transparent
        Me.lblAction22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction22.Location = New System.Drawing.Point(44, 630)
        Me.lblAction22.Name = "lblAction22"
        Me.lblAction22.Size = New System.Drawing.Size(56, 12)
        Me.lblAction22.TabIndex = 21
        Me.lblAction22.Text = "lblAction22"
        Me.lblAction22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction21
        '
        Me.lblAction21.BackColor = System.Drawing.Color.Transparent
        Me.lblAction21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction21.Location = New System.Drawing.Point(44, 613)
        Me.lblAction21.Name = "lblAction21"
        Me.lblAction21.Size = New System.Drawing.Size(56, 12)
        Me.lblAction21.TabIndex = 20
        Me.lblAction21.Text = "lblAction21"
        Me.lblAction21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction20
        '
        Me.lblAction20.BackColor = System.Drawing.Color.Transparent
        Me.lblAction20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction20.Location = New System.Drawing.Point(44, 598)
        Me.lblAction20.Name = "lblAction20"
        Me.lblAction20.Size = New System.Drawing.Size(56, 12)
        Me.lblAction20.TabIndex = 19
        Me.lblAction20.Text = "lblAction20"
        Me.lblAction20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction19
        '
        Me.lblAction19.BackColor = System.Drawing.Color.Transparent
        Me.lblAction19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction19.Location = New System.Drawing.Point(44, 582)
        Me.lblAction19.Name = "lblAction19"
        Me.lblAction19.Size = New System.Drawing.Size(56, 12)
        Me.lblAction19.TabIndex = 18
        Me.lblAction19.Text = "lblAction19"
        Me.lblAction19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction18
        '
        Me.lblAction18.BackColor = System.Drawing.Color.Transparent
        Me.lblAction18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction18.Location = New System.Drawing.Point(44, 567)
        Me.lblAction18.Name = "lblAction18"
        Me.lblAction18.Size = New System.Drawing.Size(56, 12)
        Me.lblAction18.TabIndex = 17
        Me.lblAction18.Text = "lblAction18"
        Me.lblAction18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction17
        '
        Me.lblAction17.BackColor = System.Drawing.Color.Transparent
        Me.lblAction17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction17.Location = New System.Drawing.Point(44, 551)
        Me.lblAction17.Name = "lblAction17"
        Me.lblAction17.Size = New System.Drawing.Size(56, 12)
        Me.lblAction17.TabIndex = 16
        Me.lblAction17.Text = "lblAction17"
        Me.lblAction17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction16
        '
        Me.lblAction16.BackColor = System.Drawing.Color.Transparent
        Me.lblAction16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction16.Location = New System.Drawing.Point(44, 535)
        Me.lblAction16.Name = "lblAction16"
        Me.lblAction16.Size = New System.Drawing.Size(56, 12)
        Me.lblAction16.TabIndex = 15
        Me.lblAction16.Text = "lblAction16"
        Me.lblAction16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction15
        '
        Me.lblAction15.BackColor = System.Drawing.Color.Transparent
        Me.lblAction15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction15.Location = New System.Drawing.Point(44, 519)
        Me.lblAction15.Name = "lblAction15"
        Me.lblAction15.Size = New System.Drawing.Size(56, 12)
        Me.lblAction15.TabIndex = 14
        Me.lblAction15.Text = "lblAction15"
        Me.lblAction15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction14
        '
        Me.lblAction14.BackColor = System.Drawing.Color.Transparent
        Me.lblAction14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction14.Location = New System.Drawing.Point(44, 503)
        Me.lblAction14.Name = "lblAction14"
        Me.lblAction14.Size = New System.Drawing.Size(56, 12)
        Me.lblAction14.TabIndex = 13
        Me.lblAction14.Text = "lblAction14"
        Me.lblAction14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction13
        '
        Me.lblAction13.BackColor = System.Drawing.Color.Transparent
        Me.lblAction13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction13.Location = New System.Drawing.Point(44, 487)
        Me.lblAction13.Name = "lblAction13"
        Me.lblAction13.Size = New System.Drawing.Size(56, 12)
        Me.lblAction13.TabIndex = 12
        Me.lblAction13.Text = "lblAction13"
        Me.lblAction13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction12
        '
        Me.lblAction12.BackColor = System.Drawing.Color.Transparent
        Me.lblAction12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction12.Location = New System.Drawing.Point(44, 471)
        Me.lblAction12.Name = "lblAction12"
        Me.lblAction12.Size = New System.Drawing.Size(56, 12)
        Me.lblAction12.TabIndex = 11
        Me.lblAction12.Text = "lblAction12"
        Me.lblAction12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction11
        '
        Me.lblAction11.BackColor = System.Drawing.Color.Transparent
        Me.lblAction11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction11.Location = New System.Drawing.Point(44, 456)
        Me.lblAction11.Name = "lblAction11"
        Me.lblAction11.Size = New System.Drawing.Size(56, 12)
        Me.lblAction11.TabIndex = 10
        Me.lblAction11.Text = "lblAction11"
        Me.lblAction11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction10
        '
        Me.lblAction10.BackColor = System.Drawing.Color.Transparent
        Me.lblAction10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction10.Location = New System.Drawing.Point(44, 440)
        Me.lblAction10.Name = "lblAction10"
        Me.lblAction10.Size = New System.Drawing.Size(56, 12)
        Me.lblAction10.TabIndex = 9
        Me.lblAction10.Text = "lblAction10"
        Me.lblAction10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction9
        '
        Me.lblAction9.BackColor = System.Drawing.Color.Transparent
        Me.lblAction9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction9.Location = New System.Drawing.Point(44, 424)
        Me.lblAction9.Name = "lblAction9"
        Me.lblAction9.Size = New System.Drawing.Size(56, 12)
        Me.lblAction9.TabIndex = 8
        Me.lblAction9.Text = "lblAction9"
        Me.lblAction9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction8
        '
        Me.lblAction8.BackColor = System.Drawing.Color.Transparent
        Me.lblAction8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction8.Location = New System.Drawing.Point(44, 408)
        Me.lblAction8.Name = "lblAction8"
        Me.lblAction8.Size = New System.Drawing.Size(56, 12)
        Me.lblAction8.TabIndex = 7
        Me.lblAction8.Text = "lblAction8"
        Me.lblAction8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction7
        '
        Me.lblAction7.BackColor = System.Drawing.Color.Transparent
        Me.lblAction7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction7.Location = New System.Drawing.Point(44, 393)
        Me.lblAction7.Name = "lblAction7"
        Me.lblAction7.Size = New System.Drawing.Size(56, 12)
        Me.lblAction7.TabIndex = 6
        Me.lblAction7.Text = "lblAction7"
        Me.lblAction7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction6
        '
        Me.lblAction6.BackColor = System.Drawing.Color.Transparent
        Me.lblAction6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction6.Location = New System.Drawing.Point(44, 377)
        Me.lblAction6.Name = "lblAction6"
        Me.lblAction6.Size = New System.Drawing.Size(56, 12)
        Me.lblAction6.TabIndex = 5
        Me.lblAction6.Text = "lblAction6"
        Me.lblAction6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction5
        '
        Me.lblAction5.BackColor = System.Drawing.Color.Transparent
        Me.lblAction5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction5.Location = New System.Drawing.Point(44, 361)
        Me.lblAction5.Name = "lblAction5"
        Me.lblAction5.Size = New System.Drawing.Size(56, 12)
        Me.lblAction5.TabIndex = 4
        Me.lblAction5.Text = "lblAction5"
        Me.lblAction5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction4
        '
        Me.lblAction4.BackColor = System.Drawing.Color.Transparent
        Me.lblAction4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction4.Location = New System.Drawing.Point(44, 345)
        Me.lblAction4.Name = "lblAction4"
        Me.lblAction4.Size = New System.Drawing.Size(56, 12)
        Me.lblAction4.TabIndex = 3
        Me.lblAction4.Text = "lblAction4"
        Me.lblAction4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction3
        '
        Me.lblAction3.BackColor = System.Drawing.Color.Transparent
        Me.lblAction3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction3.Location = New System.Drawing.Point(44, 330)
        Me.lblAction3.Name = "lblAction3"
        Me.lblAction3.Size = New System.Drawing.Size(56, 12)
        Me.lblAction3.TabIndex = 2
        Me.lblAction3.Text = "lblAction3"
        Me.lblAction3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction2
        '
        Me.lblAction2.BackColor = System.Drawing.Color.Transparent
        Me.lblAction2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction2.Location = New System.Drawing.Point(44, 314)
        Me.lblAction2.Name = "lblAction2"
        Me.lblAction2.Size = New System.Drawing.Size(56, 12)
        Me.lblAction2.TabIndex = 1
        Me.lblAction2.Text = "lblAction2"
        Me.lblAction2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAction1
        '
        Me.lblAction1.BackColor = System.Drawing.Color.Transparent
        Me.lblAction1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction1.Location = New System.Drawing.Point(44, 299)
        Me.lblAction1.Name = "lblAction1"
        Me.lblAction1.Size = New System.Drawing.Size(56, 12)
        Me.lblAction1.TabIndex = 0
        Me.lblAction1.Text = "lblAction1"
        Me.lblAction1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtWpn_Space1
        '
        Me.txtWpn_Space1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_Space1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_Space1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_Space1.Location = New System.Drawing.Point(667, 204)
        Me.txtWpn_Space1.Name = "txtWpn_Space1"
        Me.txtWpn_Space1.Size = New System.Drawing.Size(27, 13)
        Me.txtWpn_Space1.TabIndex = 363
        Me.txtWpn_Space1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWpn_RelAngle1
        '
        Me.txtWpn_RelAngle1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWpn_RelAngle1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWpn_RelAngle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWpn_RelAngle1.Location = New System.Drawing.Point(593, 220)
        Me.txtWpn_RelAngle1.Name = "txtWpn_RelAngle1"
        Me.txtWpn_RelAngle1.Size = New System.Drawing.Size(29, 13)
        Me.txtWpn_RelAngle1.TabIndex = 360
        Me.txtWpn_RelAngle1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDepRWY
        '
        Me.lblDepRWY.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblDepRWY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepRWY.Location = New System.Drawing.Point(356, 63)
        Me.lblDepRWY.Name = "lblDepRWY"
        Me.lblDepRWY.Size = New System.Drawing.Size(41, 13)
        Me.lblDepRWY.TabIndex = 253
        Me.lblDepRWY.Text = "DepR"
        Me.lblDepRWY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblArrRWY
        '
        Me.lblArrRWY.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblArrRWY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrRWY.Location = New System.Drawing.Point(356, 79)
        Me.lblArrRWY.Name = "lblArrRWY"
        Me.lblArrRWY.Size = New System.Drawing.Size(41, 13)
        Me.lblArrRWY.TabIndex = 255
        Me.lblArrRWY.Text = "ArrR"
        Me.lblArrRWY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDepILS
        '
        Me.lblDepILS.BackColor = System.Drawing.Color.White
        Me.lblDepILS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepILS.Location = New System.Drawing.Point(400, 62)
        Me.lblDepILS.Name = "lblDepILS"
        Me.lblDepILS.Size = New System.Drawing.Size(41, 13)
        Me.lblDepILS.TabIndex = 254
    End Sub

End Class
