Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Me.lblCntNorthRwy2.Text = "North"
        Me.lblCntEastRwy2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCntEastRwy2.ForeColor = System.Drawing.Color.Gray
        Me.lblCntEastRwy2.Location = New System.Drawing.Point(13, 40)
        Me.lblCntEastRwy2.Name = "lblCntEastRwy2"
        Me.lblCntEastRwy2.Size = New System.Drawing.Size(86, 16)
        Me.lblCntEastRwy2.TabIndex = 121
        Me.lblCntEastRwy2.Text = "East"
        '
        'grpCenter12
        '
        Me.grpCenter12.Controls.Add(Me.lblCntNorthRwy1)
        Me.grpCenter12.Controls.Add(Me.lblCntEastRwy1)
        Me.grpCenter12.ForeColor = System.Drawing.Color.White
        Me.grpCenter12.Location = New System.Drawing.Point(324, 199)
        Me.grpCenter12.Name = "grpCenter12"
        Me.grpCenter12.Size = New System.Drawing.Size(176, 68)
        Me.grpCenter12.TabIndex = 126
        Me.grpCenter12.TabStop = False
        Me.grpCenter12.Text = "Center of RWY 1/2"
        '
        'lblCntNorthRwy1
        '
        Me.lblCntNorthRwy1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCntNorthRwy1.ForeColor = System.Drawing.Color.Gray
        Me.lblCntNorthRwy1.Location = New System.Drawing.Point(13, 21)
        Me.lblCntNorthRwy1.Name = "lblCntNorthRwy1"
        Me.lblCntNorthRwy1.Size = New System.Drawing.Size(86, 16)
        Me.lblCntNorthRwy1.TabIndex = 118
        Me.lblCntNorthRwy1.Text = "North"
        '
        'lblCntEastRwy1
        '
        Me.lblCntEastRwy1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCntEastRwy1.ForeColor = System.Drawing.Color.Gray
        Me.lblCntEastRwy1.Location = New System.Drawing.Point(13, 40)
        Me.lblCntEastRwy1.Name = "lblCntEastRwy1"
        Me.lblCntEastRwy1.Size = New System.Drawing.Size(86, 16)
        Me.lblCntEastRwy1.TabIndex = 119
        Me.lblCntEastRwy1.Text = "East"
        '
        'lblTCN_Val
        '
        Me.lblTCN_Val.Location = New System.Drawing.Point(341, 145)
        Me.lblTCN_Val.Name = "lblTCN_Val"
        Me.lblTCN_Val.Size = New System.Drawing.Size(46, 16)
        Me.lblTCN_Val.TabIndex = 99
        '
        'grpRwy4
        '
        Me.grpRwy4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpRwy4.Controls.Add(Me.lblRWY_Val_4)
        Me.grpRwy4.Controls.Add(Me.lblWidthRwy4)
        Me.grpRwy4.Controls.Add(Me.lblLdaRwy4)
        Me.grpRwy4.Controls.Add(Me.lblTodaRwy4)
        Me.grpRwy4.Controls.Add(Me.lblCRS_Val_4)
        Me.grpRwy4.Controls.Add(Me.lblRWY_4)
        Me.grpRwy4.Controls.Add(Me.lblAPT_ILS_4)
        Me.grpRwy4.Controls.Add(Me.lblAPT_CRS_4)
        Me.grpRwy4.Controls.Add(Me.lblILS_Val_4)
        Me.grpRwy4.Controls.Add(Me.btnRWY_4)
        Me.grpRwy4.Controls.Add(Me.lblN_CoordsRwy4)
        Me.grpRwy4.Controls.Add(Me.lblE_CoordsRwy4)
        Me.grpRwy4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRwy4.ForeColor = System.Drawing.Color.White
        Me.grpRwy4.Location = New System.Drawing.Point(17, 395)
        Me.grpRwy4.Name = "grpRwy4"
        Me.grpRwy4.Size = New System.Drawing.Size(300, 70)
        Me.grpRwy4.TabIndex = 124
        Me.grpRwy4.TabStop = False
        Me.grpRwy4.Text = "RWY 4 ILS and threshold"
        '
        'lblRWY_Val_4
        '
        Me.lblRWY_Val_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWY_Val_4.Location = New System.Drawing.Point(51, 13)
        Me.lblRWY_Val_4.Name = "lblRWY_Val_4"
        Me.lblRWY_Val_4.Size = New System.Drawing.Size(40, 16)
        Me.lblRWY_Val_4.TabIndex = 88
        '
        'lblWidthRwy4
        '
        Me.lblWidthRwy4.AutoSize = True
        Me.lblWidthRwy4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidthRwy4.ForeColor = System.Drawing.Color.Gray
        Me.lblWidthRwy4.Location = New System.Drawing.Point(183, 51)
        Me.lblWidthRwy4.Name = "lblWidthRwy4"
        Me.lblWidthRwy4.Size = New System.Drawing.Size(46, 16)
        Me.lblWidthRwy4.TabIndex = 119
        Me.lblWidthRwy4.Text = "Width:"
        '
        'lblLdaRwy4
        '
        Me.lblLdaRwy4.AutoSize = True
        Me.lblLdaRwy4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLdaRwy4.ForeColor = System.Drawing.Color.Gray
        Me.lblLdaRwy4.Location = New System.Drawing.Point(97, 51)
        Me.lblLdaRwy4.Name = "lblLdaRwy4"
        Me.lblLdaRwy4.Size = New System.Drawing.Size(37, 16)
        Me.lblLdaRwy4.TabIndex = 118
        Me.lblLdaRwy4.Text = "LDA:"
        '
        'lblTodaRwy4
        '
        Me.lblTodaRwy4.AutoSize = True
        Me.lblTodaRwy4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodaRwy4.ForeColor = System.Drawing.Color.Gray
        Me.lblTodaRwy4.Location = New System.Drawing.Point(12, 51)
        Me.lblTodaRwy4.Name = "lblTodaRwy4"
        Me.lblTodaRwy4.Size = New System.Drawing.Size(47, 16)
        Me.lblTodaRwy4.TabIndex = 117
        Me.lblTodaRwy4.Text = "TODA:"
        '
        'lblCRS_Val_4
        '
        Me.lblCRS_Val_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRS_Val_4.Location = New System.Drawing.Point(129, 13)
        Me.lblCRS_Val_4.Name = "lblCRS_Val_4"
        Me.lblCRS_Val_4.Size = New System.Drawing.Size(50, 16)
        Me.lblCRS_Val_4.TabIndex = 90
        '
        'lblRWY_4
        '
        Me.lblRWY_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWY_4.ForeColor = System.Drawing.Color.Gray
        Me.lblRWY_4.Location = New System.Drawing.Point(12, 13)
        Me.lblRWY_4.Name = "lblRWY_4"
        Me.lblRWY_4.Size = New System.Drawing.Size(43, 16)
        Me.lblRWY_4.TabIndex = 85
        Me.lblRWY_4.Text = "RWY:"
        '
        'lblAPT_ILS_4
        '
        Me.lblAPT_ILS_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPT_ILS_4.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_ILS_4.Location = New System.Drawing.Point(12, 32)
        Me.lblAPT_ILS_4.Name = "lblAPT_ILS_4"
        Me.lblAPT_ILS_4.Size = New System.Drawing.Size(31, 16)
        Me.lblAPT_ILS_4.TabIndex = 86
        Me.lblAPT_ILS_4.Text = "ILS:"
        '
        'lblAPT_CRS_4
        '
        Me.lblAPT_CRS_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPT_CRS_4.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_CRS_4.Location = New System.Drawing.Point(97, 13)
        Me.lblAPT_CRS_4.Name = "lblAPT_CRS_4"
        Me.lblAPT_CRS_4.Size = New System.Drawing.Size(39, 16)
        Me.lblAPT_CRS_4.TabIndex = 87
        Me.lblAPT_CRS_4.Text = "CRS:"
        '
        'lblILS_Val_4
        '
        Me.lblILS_Val_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblILS_Val_4.Location = New System.Drawing.Point(40, 32)
        Me.lblILS_Val_4.Name = "lblILS_Val_4"
        Me.lblILS_Val_4.Size = New System.Drawing.Size(57, 16)
        Me.lblILS_Val_4.TabIndex = 89
        '
        'btnRWY_4
        '
        Me.btnRWY_4.BackColor = System.Drawing.Color.Silver
        Me.btnRWY_4.Enabled = False
        Me.btnRWY_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRWY_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRWY_4.ForeColor = System.Drawing.Color.Black
        Me.btnRWY_4.Location = New System.Drawing.Point(99, 31)
        Me.btnRWY_4.Name = "btnRWY_4"
        Me.btnRWY_4.Size = New System.Drawing.Size(40, 21)
        Me.btnRWY_4.TabIndex = 91
        Me.btnRWY_4.Text = "USE"
        Me.btnRWY_4.UseVisualStyleBackColor = False
        '
        'lblN_CoordsRwy4
        '
        Me.lblN_CoordsRwy4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblN_CoordsRwy4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN_CoordsRwy4.ForeColor = System.Drawing.Color.Gray
        Me.lblN_CoordsRwy4.Location = New System.Drawing.Point(183, 13)
        Me.lblN_CoordsRwy4.Name = "lblN_CoordsRwy4"
        Me.lblN_CoordsRwy4.Size = New System.Drawing.Size(86, 16)
        Me.lblN_CoordsRwy4.TabIndex = 115
        Me.lblN_CoordsRwy4.Text = "North"
        '
        'lblE_CoordsRwy4
        '
        Me.lblE_CoordsRwy4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblE_CoordsRwy4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_CoordsRwy4.ForeColor = System.Drawing.Color.Gray
        Me.lblE_CoordsRwy4.Location = New System.Drawing.Point(183, 32)
        Me.lblE_CoordsRwy4.Name = "lblE_CoordsRwy4"
        Me.lblE_CoordsRwy4.Size = New System.Drawing.Size(86, 16)
        Me.lblE_CoordsRwy4.TabIndex = 116
        Me.lblE_CoordsRwy4.Text = "East"
        '
        'grpRwy3
        '
        Me.grpRwy3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpRwy3.Controls.Add(Me.lblRWY_Val_3)
        Me.grpRwy3.Controls.Add(Me.lblWidthRwy3)
        Me.grpRwy3.Controls.Add(Me.lblLdaRwy3)
        Me.grpRwy3.Controls.Add(Me.lblTodaRwy3)
        Me.grpRwy3.Controls.Add(Me.lblCRS_Val_3)
        Me.grpRwy3.Controls.Add(Me.btnRWY_3)
        Me.grpRwy3.Controls.Add(Me.lblRWY_3)
        Me.grpRwy3.Controls.Add(Me.lblAPT_ILS_3)
        Me.grpRwy3.Controls.Add(Me.lblAPT_CRS_3)
        Me.grpRwy3.Controls.Add(Me.lblILS_Val_3)
        Me.grpRwy3.Controls.Add(Me.lblN_CoordsRwy3)
        Me.grpRwy3.Controls.Add(Me.lblE_CoordsRwy3)
        Me.grpRwy3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRwy3.ForeColor = System.Drawing.Color.White
        Me.grpRwy3.Location = New System.Drawing.Point(17, 323)
        Me.grpRwy3.Name = "grpRwy3"
        Me.grpRwy3.Size = New System.Drawing.Size(300, 70)
        Me.grpRwy3.TabIndex = 124
        Me.grpRwy3.TabStop = False
        Me.grpRwy3.Text = "RWY 3 ILS and threshold"
        '
        'lblRWY_Val_3
        '
        Me.lblRWY_Val_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWY_Val_3.Location = New System.Drawing.Point(51, 13)
        Me.lblRWY_Val_3.Name = "lblRWY_Val_3"
        Me.lblRWY_Val_3.Size = New System.Drawing.Size(40, 16)
        Me.lblRWY_Val_3.TabIndex = 81
        '
        'lblWidthRwy3
        '
        Me.lblWidthRwy3.AutoSize = True
        Me.lblWidthRwy3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidthRwy3.ForeColor = System.Drawing.Color.Gray
        Me.lblWidthRwy3.Location = New System.Drawing.Point(183, 51)
        Me.lblWidthRwy3.Name = "lblWidthRwy3"
        Me.lblWidthRwy3.Size = New System.Drawing.Size(46, 16)
        Me.lblWidthRwy3.TabIndex = 117
        Me.lblWidthRwy3.Text = "Width:"
        '
        'lblLdaRwy3
        '
        Me.lblLdaRwy3.AutoSize = True
        Me.lblLdaRwy3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLdaRwy3.ForeColor = System.Drawing.Color.Gray
        Me.lblLdaRwy3.Location = New System.Drawing.Point(97, 51)
        Me.lblLdaRwy3.Name = "lblLdaRwy3"
        Me.lblLdaRwy3.Size = New System.Drawing.Size(37, 16)
        Me.lblLdaRwy3.TabIndex = 116
        Me.lblLdaRwy3.Text = "LDA:"
        '
        'lblTodaRwy3
        '
        Me.lblTodaRwy3.AutoSize = True
        Me.lblTodaRwy3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodaRwy3.ForeColor = System.Drawing.Color.Gray
        Me.lblTodaRwy3.Location = New System.Drawing.Point(12, 51)
        Me.lblTodaRwy3.Name = "lblTodaRwy3"
        Me.lblTodaRwy3.Size = New System.Drawing.Size(47, 16)
        Me.lblTodaRwy3.TabIndex = 115
        Me.lblTodaRwy3.Text = "TODA:"
        '
        'lblCRS_Val_3
        '
        Me.lblCRS_Val_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRS_Val_3.Location = New System.Drawing.Point(129, 13)
        Me.lblCRS_Val_3.Name = "lblCRS_Val_3"
        Me.lblCRS_Val_3.Size = New System.Drawing.Size(50, 16)
        Me.lblCRS_Val_3.TabIndex = 83
        '
        'btnRWY_3
        '
        Me.btnRWY_3.BackColor = System.Drawing.Color.Silver
        Me.btnRWY_3.Enabled = False
        Me.btnRWY_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRWY_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRWY_3.ForeColor = System.Drawing.Color.Black
        Me.btnRWY_3.Location = New System.Drawing.Point(99, 31)
        Me.btnRWY_3.Name = "btnRWY_3"
        Me.btnRWY_3.Size = New System.Drawing.Size(40, 21)
        Me.btnRWY_3.TabIndex = 84
        Me.btnRWY_3.Text = "USE"
        Me.btnRWY_3.UseVisualStyleBackColor = False
        '
        'lblRWY_3
        '
        Me.lblRWY_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWY_3.ForeColor = System.Drawing.Color.Gray
        Me.lblRWY_3.Location = New System.Drawing.Point(12, 13)
        Me.lblRWY_3.Name = "lblRWY_3"
        Me.lblRWY_3.Size = New System.Drawing.Size(43, 16)
        Me.lblRWY_3.TabIndex = 78
        Me.lblRWY_3.Text = "RWY:"
        '
        'lblAPT_ILS_3
        '
        Me.lblAPT_ILS_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPT_ILS_3.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_ILS_3.Location = New System.Drawing.Point(12, 32)
        Me.lblAPT_ILS_3.Name = "lblAPT_ILS_3"
        Me.lblAPT_ILS_3.Size = New System.Drawing.Size(31, 16)
        Me.lblAPT_ILS_3.TabIndex = 79
        Me.lblAPT_ILS_3.Text = "ILS:"
        '
        'lblAPT_CRS_3
        '
        Me.lblAPT_CRS_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPT_CRS_3.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_CRS_3.Location = New System.Drawing.Point(97, 13)
        Me.lblAPT_CRS_3.Name = "lblAPT_CRS_3"
        Me.lblAPT_CRS_3.Size = New System.Drawing.Size(39, 16)
        Me.lblAPT_CRS_3.TabIndex = 80
        Me.lblAPT_CRS_3.Text = "CRS:"
        '
        'lblILS_Val_3
        '
        Me.lblILS_Val_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblILS_Val_3.Location = New System.Drawing.Point(40, 32)
        Me.lblILS_Val_3.Name = "lblILS_Val_3"
        Me.lblILS_Val_3.Size = New System.Drawing.Size(57, 16)
        Me.lblILS_Val_3.TabIndex = 82
        '
        'lblN_CoordsRwy3
        '
        Me.lblN_CoordsRwy3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblN_CoordsRwy3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN_CoordsRwy3.ForeColor = System.Drawing.Color.Gray
        Me.lblN_CoordsRwy3.Location = New System.Drawing.Point(183, 13)
        Me.lblN_CoordsRwy3.Name = "lblN_CoordsRwy3"
        Me.lblN_CoordsRwy3.Size = New System.Drawing.Size(86, 16)
        Me.lblN_CoordsRwy3.TabIndex = 113
        Me.lblN_CoordsRwy3.Text = "North"
        '
        'lblE_CoordsRwy3
        '
        Me.lblE_CoordsRwy3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblE_CoordsRwy3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_CoordsRwy3.ForeColor = System.Drawing.Color.Gray
        Me.lblE_CoordsRwy3.Location = New System.Drawing.Point(183, 32)
        Me.lblE_CoordsRwy3.Name = "lblE_CoordsRwy3"
        Me.lblE_CoordsRwy3.Size = New System.Drawing.Size(86, 16)
        Me.lblE_CoordsRwy3.TabIndex = 114
        Me.lblE_CoordsRwy3.Text = "East"
        '
        'grpRwy2
        '
        Me.grpRwy2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpRwy2.Controls.Add(Me.lblRWY_Val_2)
        Me.grpRwy2.Controls.Add(Me.lblWidthRwy2)
        Me.grpRwy2.Controls.Add(Me.lblLdaRwy2)
        Me.grpRwy2.Controls.Add(Me.lblTodaRwy2)
        Me.grpRwy2.Controls.Add(Me.lblCRS_Val_2)
        Me.grpRwy2.Controls.Add(Me.btnRWY_2)
        Me.grpRwy2.Controls.Add(Me.lblRWY_2)
        Me.grpRwy2.Controls.Add(Me.lblAPT_ILS_2)
        Me.grpRwy2.Controls.Add(Me.lblAPT_CRS_2)
        Me.grpRwy2.Controls.Add(Me.lblILS_Val_2)
        Me.grpRwy2.Controls.Add(Me.lblN_CoordsRwy2)
        Me.grpRwy2.Controls.Add(Me.lblE_CoordsRwy2)
        Me.grpRwy2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRwy2.ForeColor = System.Drawing.Color.White
        Me.grpRwy2.Location = New System.Drawing.Point(17, 236)
        Me.grpRwy2.Name = "grpRwy2"
        Me.grpRwy2.Size = New System.Drawing.Size(300, 70)
        Me.grpRwy2.TabIndex = 123
        Me.grpRwy2.TabStop = False
        Me.grpRwy2.Text = "RWY 2 ILS and threshold"
        '
        'lblRWY_Val_2
        '
        Me.lblRWY_Val_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWY_Val_2.Location = New System.Drawing.Point(51, 13)
        Me.lblRWY_Val_2.Name = "lblRWY_Val_2"
        Me.lblRWY_Val_2.Size = New System.Drawing.Size(40, 16)
        Me.lblRWY_Val_2.TabIndex = 74
        '
        'lblWidthRwy2
        '
        Me.lblWidthRwy2.AutoSize = True
        Me.lblWidthRwy2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidthRwy2.ForeColor = System.Drawing.Color.Gray
        Me.lblWidthRwy2.Location = New System.Drawing.Point(183, 51)
        Me.lblWidthRwy2.Name = "lblWidthRwy2"
        Me.lblWidthRwy2.Size = New System.Drawing.Size(46, 16)
        Me.lblWidthRwy2.TabIndex = 116
        Me.lblWidthRwy2.Text = "Width:"
        '
        'lblLdaRwy2
        '
        Me.lblLdaRwy2.AutoSize = True
        Me.lblLdaRwy2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLdaRwy2.ForeColor = System.Drawing.Color.Gray
        Me.lblLdaRwy2.Location = New System.Drawing.Point(97, 51)
        Me.lblLdaRwy2.Name = "lblLdaRwy2"
        Me.lblLdaRwy2.Size = New System.Drawing.Size(37, 16)
        Me.lblLdaRwy2.TabIndex = 115
        Me.lblLdaRwy2.Text = "LDA:"
        '
        'lblTodaRwy2
        '
        Me.lblTodaRwy2.AutoSize = True
        Me.lblTodaRwy2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodaRwy2.ForeColor = System.Drawing.Color.Gray
        Me.lblTodaRwy2.Location = New System.Drawing.Point(12, 51)
        Me.lblTodaRwy2.Name = "lblTodaRwy2"
        Me.lblTodaRwy2.Size = New System.Drawing.Size(47, 16)
        Me.lblTodaRwy2.TabIndex = 114
        Me.lblTodaRwy2.Text = "TODA:"
        '
        'lblCRS_Val_2
        '
        Me.lblCRS_Val_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRS_Val_2.Location = New System.Drawing.Point(129, 13)
        Me.lblCRS_Val_2.Name = "lblCRS_Val_2"
        Me.lblCRS_Val_2.Size = New System.Drawing.Size(50, 16)
        Me.lblCRS_Val_2.TabIndex = 76
        '
        'btnRWY_2
        '
        Me.btnRWY_2.BackColor = System.Drawing.Color.Silver
        Me.btnRWY_2.Enabled = False
        Me.btnRWY_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRWY_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRWY_2.ForeColor = System.Drawing.Color.Black
        Me.btnRWY_2.Location = New System.Drawing.Point(99, 31)
        Me.btnRWY_2.Name = "btnRWY_2"
        Me.btnRWY_2.Size = New System.Drawing.Size(40, 21)
        Me.btnRWY_2.TabIndex = 77
        Me.btnRWY_2.Text = "USE"
        Me.btnRWY_2.UseVisualStyleBackColor = False
        '
        'lblRWY_2
        '
        Me.lblRWY_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWY_2.ForeColor = System.Drawing.Color.Gray
        Me.lblRWY_2.Location = New System.Drawing.Point(12, 13)
        Me.lblRWY_2.Name = "lblRWY_2"
        Me.lblRWY_2.Size = New System.Drawing.Size(43, 16)
        Me.lblRWY_2.TabIndex = 71
        Me.lblRWY_2.Text = "RWY:"
        '
        'lblAPT_ILS_2
        '
        Me.lblAPT_ILS_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPT_ILS_2.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_ILS_2.Location = New System.Drawing.Point(12, 32)
        Me.lblAPT_ILS_2.Name = "lblAPT_ILS_2"
        Me.lblAPT_ILS_2.Size = New System.Drawing.Size(31, 16)
        Me.lblAPT_ILS_2.TabIndex = 72
        Me.lblAPT_ILS_2.Text = "ILS:"
        '
        'lblAPT_CRS_2
        '
        Me.lblAPT_CRS_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPT_CRS_2.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_CRS_2.Location = New System.Drawing.Point(97, 13)
        Me.lblAPT_CRS_2.Name = "lblAPT_CRS_2"
        Me.lblAPT_CRS_2.Size = New System.Drawing.Size(39, 16)
        Me.lblAPT_CRS_2.TabIndex = 73
        Me.lblAPT_CRS_2.Text = "CRS:"
        '
        'lblILS_Val_2
        '
        Me.lblILS_Val_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblILS_Val_2.Location = New System.Drawing.Point(40, 32)
        Me.lblILS_Val_2.Name = "lblILS_Val_2"
        Me.lblILS_Val_2.Size = New System.Drawing.Size(57, 16)
        Me.lblILS_Val_2.TabIndex = 75
        '
        'lblN_CoordsRwy2
        '
        Me.lblN_CoordsRwy2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblN_CoordsRwy2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN_CoordsRwy2.ForeColor = System.Drawing.Color.Gray
        Me.lblN_CoordsRwy2.Location = New System.Drawing.Point(183, 13)
        Me.lblN_CoordsRwy2.Name = "lblN_CoordsRwy2"
        Me.lblN_CoordsRwy2.Size = New System.Drawing.Size(86, 16)
        Me.lblN_CoordsRwy2.TabIndex = 111
        Me.lblN_CoordsRwy2.Text = "North"
        '
        'lblE_CoordsRwy2
        '
        Me.lblE_CoordsRwy2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblE_CoordsRwy2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_CoordsRwy2.ForeColor = System.Drawing.Color.Gray
        Me.lblE_CoordsRwy2.Location = New System.Drawing.Point(183, 32)
        Me.lblE_CoordsRwy2.Name = "lblE_CoordsRwy2"
        Me.lblE_CoordsRwy2.Size = New System.Drawing.Size(86, 16)
        Me.lblE_CoordsRwy2.TabIndex = 112
        Me.lblE_CoordsRwy2.Text = "East"
        '
        'grpRwy1
        '
        Me.grpRwy1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpRwy1.Controls.Add(Me.lblRWY_Val_1)
        Me.grpRwy1.Controls.Add(Me.lblWidthRwy1)
        Me.grpRwy1.Controls.Add(Me.lblLdaRwy1)
        Me.grpRwy1.Controls.Add(Me.lblTodaRwy1)
        Me.grpRwy1.Controls.Add(Me.lblCRS_Val_1)
        Me.grpRwy1.Controls.Add(Me.btnRWY_1)
        Me.grpRwy1.Controls.Add(Me.lblRWY_1)
        Me.grpRwy1.Controls.Add(Me.lblAPT_ILS_1)
        Me.grpRwy1.Controls.Add(Me.lblAPT_CRS_1)
        Me.grpRwy1.Controls.Add(Me.lblILS_Val_1)
        Me.grpRwy1.Controls.Add(Me.lblN_CoordsRwy1)
        Me.grpRwy1.Controls.Add(Me.lblE_CoordsRwy1)
        Me.grpRwy1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRwy1.ForeColor = System.Drawing.Color.White
        Me.grpRwy1.Location = New System.Drawing.Point(17, 163)
        Me.grpRwy1.Name = "grpRwy1"
        Me.grpRwy1.Size = New System.Drawing.Size(300, 70)
        Me.grpRwy1.TabIndex = 122
        Me.grpRwy1.TabStop = False
        Me.grpRwy1.Text = "RWY 1 ILS and threshold"
        '
        'lblRWY_Val_1
        '
        Me.lblRWY_Val_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWY_Val_1.Location = New System.Drawing.Point(51, 13)
        Me.lblRWY_Val_1.Name = "lblRWY_Val_1"
        Me.lblRWY_Val_1.Size = New System.Drawing.Size(40, 16)
        Me.lblRWY_Val_1.TabIndex = 67
        '
        'lblWidthRwy1
        '
        Me.lblWidthRwy1.AutoSize = True
        Me.lblWidthRwy1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWidthRwy1.ForeColor = System.Drawing.Color.Gray
        Me.lblWidthRwy1.Location = New System.Drawing.Point(183, 51)
        Me.lblWidthRwy1.Name = "lblWidthRwy1"
        Me.lblWidthRwy1.Size = New System.Drawing.Size(46, 16)
        Me.lblWidthRwy1.TabIndex = 113
        Me.lblWidthRwy1.Text = "Width:"
        '
        'lblLdaRwy1
        '
        Me.lblLdaRwy1.AutoSize = True
        Me.lblLdaRwy1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLdaRwy1.ForeColor = System.Drawing.Color.Gray
        Me.lblLdaRwy1.Location = New System.Drawing.Point(97, 51)
        Me.lblLdaRwy1.Name = "lblLdaRwy1"
        Me.lblLdaRwy1.Size = New System.Drawing.Size(37, 16)
        Me.lblLdaRwy1.TabIndex = 112
        Me.lblLdaRwy1.Text = "LDA:"
        '
        'lblTodaRwy1
        '
        Me.lblTodaRwy1.AutoSize = True
        Me.lblTodaRwy1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTodaRwy1.ForeColor = System.Drawing.Color.Gray
        Me.lblTodaRwy1.Location = New System.Drawing.Point(12, 51)
        Me.lblTodaRwy1.Name = "lblTodaRwy1"
        Me.lblTodaRwy1.Size = New System.Drawing.Size(47, 16)
        Me.lblTodaRwy1.TabIndex = 111
        Me.lblTodaRwy1.Text = "TODA:"
        '
        'lblCRS_Val_1
        '
        Me.lblCRS_Val_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRS_Val_1.Location = New System.Drawing.Point(129, 13)
        Me.lblCRS_Val_1.Name = "lblCRS_Val_1"
        Me.lblCRS_Val_1.Size = New System.Drawing.Size(50, 16)
        Me.lblCRS_Val_1.TabIndex = 69
        '
        'btnRWY_1
        '
        Me.btnRWY_1.BackColor = System.Drawing.Color.Silver
        Me.btnRWY_1.Enabled = False
        Me.btnRWY_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRWY_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRWY_1.ForeColor = System.Drawing.Color.Black
        Me.btnRWY_1.Location = New System.Drawing.Point(99, 31)
        Me.btnRWY_1.Name = "btnRWY_1"
        Me.btnRWY_1.Size = New System.Drawing.Size(40, 21)
        Me.btnRWY_1.TabIndex = 70
        Me.btnRWY_1.Text = "USE"
        Me.btnRWY_1.UseVisualStyleBackColor = False
        '
        'lblRWY_1
        '
        Me.lblRWY_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWY_1.ForeColor = System.Drawing.Color.Gray
        Me.lblRWY_1.Location = New System.Drawing.Point(12, 13)
        Me.lblRWY_1.Name = "lblRWY_1"
        Me.lblRWY_1.Size = New System.Drawing.Size(43, 16)
        Me.lblRWY_1.TabIndex = 57
        Me.lblRWY_1.Text = "RWY:"
        '
        'lblAPT_ILS_1
        '
        Me.lblAPT_ILS_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPT_ILS_1.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_ILS_1.Location = New System.Drawing.Point(12, 32)
        Me.lblAPT_ILS_1.Name = "lblAPT_ILS_1"
        Me.lblAPT_ILS_1.Size = New System.Drawing.Size(31, 16)
        Me.lblAPT_ILS_1.TabIndex = 58
        Me.lblAPT_ILS_1.Text = "ILS:"
        '
        'lblAPT_CRS_1
        '
        Me.lblAPT_CRS_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPT_CRS_1.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_CRS_1.Location = New System.Drawing.Point(97, 13)
        Me.lblAPT_CRS_1.Name = "lblAPT_CRS_1"
        Me.lblAPT_CRS_1.Size = New System.Drawing.Size(39, 16)
        Me.lblAPT_CRS_1.TabIndex = 59
        Me.lblAPT_CRS_1.Text = "CRS:"
        '
        'lblILS_Val_1
        '
        Me.lblILS_Val_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblILS_Val_1.Location = New System.Drawing.Point(40, 32)
        Me.lblILS_Val_1.Name = "lblILS_Val_1"
        Me.lblILS_Val_1.Size = New System.Drawing.Size(57, 16)
        Me.lblILS_Val_1.TabIndex = 68
        '
        'lblN_CoordsRwy1
        '
        Me.lblN_CoordsRwy1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblN_CoordsRwy1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN_CoordsRwy1.ForeColor = System.Drawing.Color.Gray
        Me.lblN_CoordsRwy1.Location = New System.Drawing.Point(183, 13)
        Me.lblN_CoordsRwy1.Name = "lblN_CoordsRwy1"
        Me.lblN_CoordsRwy1.Size = New System.Drawing.Size(86, 16)
        Me.lblN_CoordsRwy1.TabIndex = 109
        Me.lblN_CoordsRwy1.Text = "North"
        '
        'lblE_CoordsRwy1
        '
        Me.lblE_CoordsRwy1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblE_CoordsRwy1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_CoordsRwy1.ForeColor = System.Drawing.Color.Gray
        Me.lblE_CoordsRwy1.Location = New System.Drawing.Point(183, 32)
        Me.lblE_CoordsRwy1.Name = "lblE_CoordsRwy1"
        Me.lblE_CoordsRwy1.Size = New System.Drawing.Size(86, 16)
        Me.lblE_CoordsRwy1.TabIndex = 110
        Me.lblE_CoordsRwy1.Text = "East"
        '
        'lblIata_Val
        '
        Me.lblIata_Val.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblIata_Val.Location = New System.Drawing.Point(56, 93)
        Me.lblIata_Val.Name = "lblIata_Val"
        Me.lblIata_Val.Size = New System.Drawing.Size(67, 16)
        Me.lblIata_Val.TabIndex = 107
        '
        'lblIata
        '
        Me.lblIata.ForeColor = System.Drawing.Color.Gray
        Me.lblIata.Location = New System.Drawing.Point(16, 93)
        Me.lblIata.Name = "lblIata"
        Me.lblIata.Size = New System.Drawing.Size(44, 16)
        Me.lblIata.TabIndex = 106
        Me.lblIata.Text = "IATA:"
        '
        'lblIcao_Val
        '
        Me.lblIcao_Val.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblIcao_Val.Location = New System.Drawing.Point(55, 75)
        Me.lblIcao_Val.Name = "lblIcao_Val"
        Me.lblIcao_Val.Size = New System.Drawing.Size(54, 16)
        Me.lblIcao_Val.TabIndex = 105
        '
        'lblIcao
        '
        Me.lblIcao.ForeColor = System.Drawing.Color.Gray
        Me.lblIcao.Location = New System.Drawing.Point(16, 75)
        Me.lblIcao.Name = "lblIcao"
        Me.lblIcao.Size = New System.Drawing.Size(44, 16)
        Me.lblIcao.TabIndex = 104
        Me.lblIcao.Text = "ICAO:"
        '
        'btnChart
        '
        Me.btnChart.Enabled = False
        Me.btnChart.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChart.ForeColor = System.Drawing.Color.Black
        Me.btnChart.Location = New System.Drawing.Point(144, 20)
        Me.btnChart.Name = "btnChart"
        Me.btnChart.Size = New System.Drawing.Size(89, 30)
        Me.btnChart.TabIndex = 103
        Me.btnChart.Text = "Charts"
        Me.btnChart.UseVisualStyleBackColor = True
        '
        'lblTCN_RNG_Val
        '
        Me.lblTCN_RNG_Val.Location = New System.Drawing.Point(431, 145)
        Me.lblTCN_RNG_Val.Name = "lblTCN_RNG_Val"
        Me.lblTCN_RNG_Val.Size = New System.Drawing.Size(30, 16)
        Me.lblTCN_RNG_Val.TabIndex = 102
        Me.lblTCN_RNG_Val.Text = "333"
        '
        'lblTCN_RNG
        '
        Me.lblTCN_RNG.ForeColor = System.Drawing.Color.Gray
        Me.lblTCN_RNG.Location = New System.Drawing.Point(393, 145)
        Me.lblTCN_RNG.Name = "lblTCN_RNG"
        Me.lblTCN_RNG.Size = New System.Drawing.Size(40, 16)
        Me.lblTCN_RNG.TabIndex = 101
        Me.lblTCN_RNG.Text = "RNG:"
        Me.lblTCN_RNG.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnTCN
        '
        Me.btnTCN.BackColor = System.Drawing.Color.Silver
        Me.btnTCN.Enabled = False
        Me.btnTCN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTCN.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnTCN.ForeColor = System.Drawing.Color.Black
        Me.btnTCN.Location = New System.Drawing.Point(463, 143)
        Me.btnTCN.Name = "btnTCN"
        Me.btnTCN.Size = New System.Drawing.Size(40, 21)
        Me.btnTCN.TabIndex = 100
        Me.btnTCN.Text = "USE"
        Me.btnTCN.UseVisualStyleBackColor = False
        '
        'lblTCN
        '
        Me.lblTCN.ForeColor = System.Drawing.Color.Gray
        Me.lblTCN.Location = New System.Drawing.Point(306, 145)
        Me.lblTCN.Name = "lblTCN"
        Me.lblTCN.Size = New System.Drawing.Size(37, 16)
        Me.lblTCN.TabIndex = 98
        Me.lblTCN.Text = "TCN:"
        '
        'lblELV_Val
        '
        Me.lblELV_Val.Location = New System.Drawing.Point(55, 144)
        Me.lblELV_Val.Name = "lblELV_Val"
        Me.lblELV_Val.Size = New System.Drawing.Size(59, 16)
        Me.lblELV_Val.TabIndex = 97
        '
        'lblLON_Val
        '
        Me.lblLON_Val.Location = New System.Drawing.Point(55, 127)
        Me.lblLON_Val.Name = "lblLON_Val"
        Me.lblLON_Val.Size = New System.Drawing.Size(130, 16)
        Me.lblLON_Val.TabIndex = 96
        '
        'lblLAT_Val
        '
        Me.lblLAT_Val.Location = New System.Drawing.Point(55, 110)
        Me.lblLAT_Val.Name = "lblLAT_Val"
        Me.lblLAT_Val.Size = New System.Drawing.Size(130, 16)
        Me.lblLAT_Val.TabIndex = 95
        '
        'lblELV
        '
        Me.lblELV.ForeColor = System.Drawing.Color.Gray
        Me.lblELV.Location = New System.Drawing.Point(16, 145)
        Me.lblELV.Name = "lblELV"
        Me.lblELV.Size = New System.Drawing.Size(37, 16)
        Me.lblELV.TabIndex = 94
        Me.lblELV.Text = "ELV:"
        '
        'lblLON
        '
        Me.lblLON.ForeColor = System.Drawing.Color.Gray
        Me.lblLON.Location = New System.Drawing.Point(16, 127)
        Me.lblLON.Name = "lblLON"
        Me.lblLON.Size = New System.Drawing.Size(38, 16)
        Me.lblLON.TabIndex = 93
        Me.lblLON.Text = "LON:"
        '
        'lblLAT
        '
        Me.lblLAT.ForeColor = System.Drawing.Color.Gray
        Me.lblLAT.Location = New System.Drawing.Point(16, 110)
        Me.lblLAT.Name = "lblLAT"
        Me.lblLAT.Size = New System.Drawing.Size(39, 16)
        Me.lblLAT.TabIndex = 92
        Me.lblLAT.Text = "LAT: "
        '
        'btnSet_VHF
        '
        Me.btnSet_VHF.BackColor = System.Drawing.Color.Silver
        Me.btnSet_VHF.Enabled = False
        Me.btnSet_VHF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSet_VHF.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnSet_VHF.ForeColor = System.Drawing.Color.Black
        Me.btnSet_VHF.Location = New System.Drawing.Point(321, 99)
        Me.btnSet_VHF.Name = "btnSet_VHF"
        Me.btnSet_VHF.Size = New System.Drawing.Size(40, 21)
        Me.btnSet_VHF.TabIndex = 66
        Me.btnSet_VHF.Text = "SET"
        Me.btnSet_VHF.UseVisualStyleBackColor = False
        '
        'btnSet_UHF
        '
        Me.btnSet_UHF.BackColor = System.Drawing.Color.Silver
        Me.btnSet_UHF.Enabled = False
        Me.btnSet_UHF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSet_UHF.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnSet_UHF.ForeColor = System.Drawing.Color.Black
        Me.btnSet_UHF.Location = New System.Drawing.Point(321, 72)
        Me.btnSet_UHF.Name = "btnSet_UHF"
        Me.btnSet_UHF.Size = New System.Drawing.Size(40, 21)
        Me.btnSet_UHF.TabIndex = 65
        Me.btnSet_UHF.Text = "SET"
        Me.btnSet_UHF.UseVisualStyleBackColor = False
        '
        'cboCOMM_2
        '
        Me.cboCOMM_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOMM_2.FormattingEnabled = True
        Me.cboCOMM_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cboCOMM_2.Location = New System.Drawing.Point(284, 98)
        Me.cboCOMM_2.Name = "cboCOMM_2"
        Me.cboCOMM_2.Size = New System.Drawing.Size(36, 22)
        Me.cboCOMM_2.TabIndex = 64
        Me.cboCOMM_2.Text = "15"
        '
        'cboCOMM_1
        '
        Me.cboCOMM_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOMM_1.FormattingEnabled = True
        Me.cboCOMM_1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cboCOMM_1.Location = New System.Drawing.Point(284, 72)
        Me.cboCOMM_1.Name = "cboCOMM_1"
        Me.cboCOMM_1.Size = New System.Drawing.Size(36, 22)
        Me.cboCOMM_1.TabIndex = 63
        Me.cboCOMM_1.Text = "15"
        '
        'lblAPT_VHF_Val
        '
        Me.lblAPT_VHF_Val.Location = New System.Drawing.Point(221, 101)
        Me.lblAPT_VHF_Val.Name = "lblAPT_VHF_Val"
        Me.lblAPT_VHF_Val.Size = New System.Drawing.Size(57, 16)
        Me.lblAPT_VHF_Val.TabIndex = 62
        '
        'lblAPT_UHF_Val
        '
        Me.lblAPT_UHF_Val.Location = New System.Drawing.Point(221, 75)
        Me.lblAPT_UHF_Val.Name = "lblAPT_UHF_Val"
        Me.lblAPT_UHF_Val.Size = New System.Drawing.Size(57, 16)
        Me.lblAPT_UHF_Val.TabIndex = 61
        '
        'lblAPT_VAL
        '
        Me.lblAPT_VAL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblAPT_VAL.Location = New System.Drawing.Point(55, 58)
        Me.lblAPT_VAL.Name = "lblAPT_VAL"
        Me.lblAPT_VAL.Size = New System.Drawing.Size(188, 16)
        Me.lblAPT_VAL.TabIndex = 60
        '
        'lblAPT_VHF
        '
        Me.lblAPT_VHF.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_VHF.Location = New System.Drawing.Point(186, 101)
        Me.lblAPT_VHF.Name = "lblAPT_VHF"
        Me.lblAPT_VHF.Size = New System.Drawing.Size(38, 16)
        Me.lblAPT_VHF.TabIndex = 56
        Me.lblAPT_VHF.Text = "VHF:"
        '
        'lblAPT_UHF
        '
        Me.lblAPT_UHF.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT_UHF.Location = New System.Drawing.Point(187, 75)
        Me.lblAPT_UHF.Name = "lblAPT_UHF"
        Me.lblAPT_UHF.Size = New System.Drawing.Size(38, 16)
        Me.lblAPT_UHF.TabIndex = 55
        Me.lblAPT_UHF.Text = "UHF:"
        '
        'lblAPT
        '
        Me.lblAPT.ForeColor = System.Drawing.Color.Gray
        Me.lblAPT.Location = New System.Drawing.Point(16, 58)
        Me.lblAPT.Name = "lblAPT"
        Me.lblAPT.Size = New System.Drawing.Size(37, 16)
        Me.lblAPT.TabIndex = 54
        Me.lblAPT.Text = "APT:"
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.Color.Silver
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.ForeColor = System.Drawing.Color.Black
        Me.btnSelect.Location = New System.Drawing.Point(17, 20)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(115, 30)
        Me.btnSelect.TabIndex = 0
        Me.btnSelect.Text = "Select APT"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'grpRadioNav
        '
        Me.grpRadioNav.BackColor = System.Drawing.Color.Transparent
        Me.grpRadioNav.Controls.Add(Me.cboTACANFunc)
        Me.grpRadioNav.Controls.Add(Me.lblTACANFunc)
        Me.grpRadioNav.Controls.Add(Me.cboTACAN)
        Me.grpRadioNav.Controls.Add(Me.mxtILS_CRS)
        Me.grpRadioNav.Controls.Add(Me.mxtILS_FREQ)
        Me.grpRadioNav.Controls.Add(Me.mxtTACAN)
        Me.grpRadioNav.Controls.Add(Me.lblILS_CRS)
        Me.grpRadioNav.Controls.Add(Me.lblILS_FREQ)
        Me.grpRadioNav.Controls.Add(Me.lblTacan)
        Me.grpRadioNav.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grpRadioNav.ForeColor = System.Drawing.Color.White
        Me.grpRadioNav.Location = New System.Drawing.Point(701, 13)
        Me.grpRadioNav.Name = "grpRadioNav"
        Me.grpRadioNav.Size = New System.Drawing.Size(233, 125)
        Me.grpRadioNav.TabIndex = 4
        Me.grpRadioNav.TabStop = False
        Me.grpRadioNav.Text = "NAV"
        '
        'cboTACANFunc
        '
        Me.cboTACANFunc.FormattingEnabled = True
        Me.cboTACANFunc.Items.AddRange(New Object() {"T/R (AG)", "A/A TR (AA)"})
        Me.cboTACANFunc.Location = New System.Drawing.Point(122, 42)
        Me.cboTACANFunc.Name = "cboTACANFunc"
        Me.cboTACANFunc.Size = New System.Drawing.Size(100, 24)
        Me.cboTACANFunc.TabIndex = 65
        '
        'lblTACANFunc
        '
        Me.lblTACANFunc.AutoSize = True
        Me.lblTACANFunc.Location = New System.Drawing.Point(16, 46)
        Me.lblTACANFunc.Name = "lblTACANFunc"
        Me.lblTACANFunc.Size = New System.Drawing.Size(108, 16)
        Me.lblTACANFunc.TabIndex = 64
        Me.lblTACANFunc.Text = "TACAN Function:"
        '
        'cboTACAN
        '
        Me.cboTACAN.FormattingEnabled = True
        Me.cboTACAN.Items.AddRange(New Object() {"X", "Y"})
        Me.cboTACAN.Location = New System.Drawing.Point(158, 15)
        Me.cboTACAN.Name = "cboTACAN"
        Me.cboTACAN.Size = New System.Drawing.Size(36, 24)
        Me.cboTACAN.TabIndex = 63
        '
        'mxtILS_CRS
        '
        Me.mxtILS_CRS.Location = New System.Drawing.Point(122, 94)
        Me.mxtILS_CRS.Mask = "000"
        Me.mxtILS_CRS.Name = "mxtILS_CRS"
        Me.mxtILS_CRS.Size = New System.Drawing.Size(35, 22)
        Me.mxtILS_CRS.TabIndex = 58
        Me.mxtILS_CRS.Text = "360"
        Me.mxtILS_CRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mxtILS_FREQ
        '
        Me.mxtILS_FREQ.Location = New System.Drawing.Point(122, 69)
        Me.mxtILS_FREQ.Mask = "100.00"
        Me.mxtILS_FREQ.Name = "mxtILS_FREQ"
        Me.mxtILS_FREQ.Size = New System.Drawing.Size(54, 22)
        Me.mxtILS_FREQ.TabIndex = 57
        Me.mxtILS_FREQ.Text = "0900"
        Me.mxtILS_FREQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mxtTACAN
        '
        Me.mxtTACAN.Location = New System.Drawing.Point(122, 16)
        Me.mxtTACAN.Mask = "000"
        Me.mxtTACAN.Name = "mxtTACAN"
        Me.mxtTACAN.Size = New System.Drawing.Size(32, 22)
        Me.mxtTACAN.TabIndex = 56
        Me.mxtTACAN.Text = "0"
        Me.mxtTACAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblILS_CRS
        '
        Me.lblILS_CRS.AutoSize = True
        Me.lblILS_CRS.Location = New System.Drawing.Point(16, 97)
        Me.lblILS_CRS.Name = "lblILS_CRS"
        Me.lblILS_CRS.Size = New System.Drawing.Size(76, 16)
        Me.lblILS_CRS.TabIndex = 53
        Me.lblILS_CRS.Text = "ILS Course:"
        '
        'lblILS_FREQ
        '
        Me.lblILS_FREQ.AutoSize = True
        Me.lblILS_FREQ.Location = New System.Drawing.Point(16, 72)
        Me.lblILS_FREQ.Name = "lblILS_FREQ"
        Me.lblILS_FREQ.Size = New System.Drawing.Size(96, 16)
        Me.lblILS_FREQ.TabIndex = 50
        Me.lblILS_FREQ.Text = "ILS Frequency:"
        '
        'lblTacan
        '
        Me.lblTacan.AutoSize = True
        Me.lblTacan.Location = New System.Drawing.Point(16, 19)
        Me.lblTacan.Name = "lblTacan"
        Me.lblTacan.Size = New System.Drawing.Size(105, 16)
        Me.lblTacan.TabIndex = 43
        Me.lblTacan.Text = "TACAN Channel:"
        '
        'grpVHF
        '
        Me.grpVHF.BackColor = System.Drawing.Color.Transparent
        Me.grpVHF.Controls.Add(Me.txtComm2_Comment)
        Me.grpVHF.Controls.Add(Me.lblVhfComments)
        Me.grpVHF.Controls.Add(Me.txtVHF_20)
        Me.grpVHF.Controls.Add(Me.txtVHF_19)
        Me.grpVHF.Controls.Add(Me.txtVHF_18)
        Me.grpVHF.Controls.Add(Me.txtVHF_17)
        Me.grpVHF.Controls.Add(Me.txtVHF_16)
        Me.grpVHF.Controls.Add(Me.txtVHF_15)
        Me.grpVHF.Controls.Add(Me.txtVHF_14)
        Me.grpVHF.Controls.Add(Me.txtVHF_13)
        Me.grpVHF.Controls.Add(Me.txtVHF_12)
        Me.grpVHF.Controls.Add(Me.txtVHF_11)
        Me.grpVHF.Controls.Add(Me.txtVHF_10)
        Me.grpVHF.Controls.Add(Me.txtVHF_9)
        Me.grpVHF.Controls.Add(Me.txtVHF_8)
        Me.grpVHF.Controls.Add(Me.txtVHF_7)
        Me.grpVHF.Controls.Add(Me.txtVHF_6)
        Me.grpVHF.Controls.Add(Me.txtVHF_5)
        Me.grpVHF.Controls.Add(Me.txtVHF_4)
        Me.grpVHF.Controls.Add(Me.txtVHF_3)
        Me.grpVHF.Controls.Add(Me.txtVHF_2)
        Me.grpVHF.Controls.Add(Me.txtVHF_1)
        Me.grpVHF.Controls.Add(Me.lblPreset_2)
        Me.grpVHF.Controls.Add(Me.cboPreset_2)
        Me.grpVHF.Controls.Add(Me.btnVHF_20)
        Me.grpVHF.Controls.Add(Me.btnVHF_19)
        Me.grpVHF.Controls.Add(Me.btnVHF_18)
        Me.grpVHF.Controls.Add(Me.btnVHF_17)
        Me.grpVHF.Controls.Add(Me.btnVHF_16)
        Me.grpVHF.Controls.Add(Me.btnVHF_15)
        Me.grpVHF.Controls.Add(Me.btnVHF_14)
        Me.grpVHF.Controls.Add(Me.btnVHF_13)
        Me.grpVHF.Controls.Add(Me.btnVHF_12)
        Me.grpVHF.Controls.Add(Me.btnVHF_11)
        Me.grpVHF.Controls.Add(Me.btnVHF_10)
        Me.grpVHF.Controls.Add(Me.btnVHF_9)
        Me.grpVHF.Controls.Add(Me.btnVHF_8)
        Me.grpVHF.Controls.Add(Me.btnVHF_7)
        Me.grpVHF.Controls.Add(Me.btnVHF_6)
        Me.grpVHF.Controls.Add(Me.btnVHF_5)
        Me.grpVHF.Controls.Add(Me.btnVHF_4)
        Me.grpVHF.Controls.Add(Me.btnVHF_3)
        Me.grpVHF.Controls.Add(Me.btnVHF_2)
        Me.grpVHF.Controls.Add(Me.btnVHF_1)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_20)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_19)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_18)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_17)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_16)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_15)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_14)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_13)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_12)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_11)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_10)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_9)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_8)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_7)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_6)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_5)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_4)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_3)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_2)
        Me.grpVHF.Controls.Add(Me.lblVHF_Val_1)
        Me.grpVHF.Controls.Add(Me.lblVHF_20)
        Me.grpVHF.Controls.Add(Me.lblVHF_19)
        Me.grpVHF.Controls.Add(Me.lblVHF_18)
        Me.grpVHF.Controls.Add(Me.lblVHF_17)
        Me.grpVHF.Controls.Add(Me.lblVHF_16)
        Me.grpVHF.Controls.Add(Me.lblVHF_15)
        Me.grpVHF.Controls.Add(Me.lblVHF_14)
        Me.grpVHF.Controls.Add(Me.lblVHF_13)
        Me.grpVHF.Controls.Add(Me.lblVHF_12)
        Me.grpVHF.Controls.Add(Me.lblVHF_11)
        Me.grpVHF.Controls.Add(Me.lblVHF_10)
        Me.grpVHF.Controls.Add(Me.lblVHF_9)
        Me.grpVHF.Controls.Add(Me.lblVHF_8)
        Me.grpVHF.Controls.Add(Me.lblVHF_7)
        Me.grpVHF.Controls.Add(Me.lblVHF_6)
        Me.grpVHF.Controls.Add(Me.lblVHF_5)
        Me.grpVHF.Controls.Add(Me.lblVHF_4)
        Me.grpVHF.Controls.Add(Me.lblVHF_3)
        Me.grpVHF.Controls.Add(Me.lblVHF_2)
        Me.grpVHF.Controls.Add(Me.lblVHF_1)
        Me.grpVHF.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grpVHF.ForeColor = System.Drawing.Color.White
        Me.grpVHF.Location = New System.Drawing.Point(354, 40)
        Me.grpVHF.Name = "grpVHF"
        Me.grpVHF.Size = New System.Drawing.Size(336, 500)
        Me.grpVHF.TabIndex = 3
        Me.grpVHF.TabStop = False
        Me.grpVHF.Text = "COMM 2 - VHF"
        '
        'txtComm2_Comment
        '
        Me.txtComm2_Comment.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComm2_Comment.ForeColor = System.Drawing.Color.Black
        Me.txtComm2_Comment.Location = New System.Drawing.Point(211, 27)
        Me.txtComm2_Comment.Name = "txtComm2_Comment"
        Me.txtComm2_Comment.Size = New System.Drawing.Size(119, 20)
        Me.txtComm2_Comment.TabIndex = 103
        '
        'lblVhfComments
        '
        Me.lblVhfComments.AutoSize = True
        Me.lblVhfComments.Location = New System.Drawing.Point(234, 9)
        Me.lblVhfComments.Name = "lblVhfComments"
        Me.lblVhfComments.Size = New System.Drawing.Size(71, 16)
        Me.lblVhfComments.TabIndex = 102
        Me.lblVhfComments.Text = "Comments"
        '
        'txtVHF_20
        '
        Me.txtVHF_20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_20.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_20.Location = New System.Drawing.Point(211, 471)
        Me.txtVHF_20.Name = "txtVHF_20"
        Me.txtVHF_20.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_20.TabIndex = 101
        '
        'txtVHF_19
        '
        Me.txtVHF_19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_19.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_19.Location = New System.Drawing.Point(211, 449)
        Me.txtVHF_19.Name = "txtVHF_19"
        Me.txtVHF_19.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_19.TabIndex = 100
        '
        'txtVHF_18
        '
        Me.txtVHF_18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_18.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_18.Location = New System.Drawing.Point(211, 427)
        Me.txtVHF_18.Name = "txtVHF_18"
        Me.txtVHF_18.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_18.TabIndex = 99
        '
        'txtVHF_17
        '
        Me.txtVHF_17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_17.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_17.Location = New System.Drawing.Point(211, 405)
        Me.txtVHF_17.Name = "txtVHF_17"
        Me.txtVHF_17.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_17.TabIndex = 98
        '
        'txtVHF_16
        '
        Me.txtVHF_16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_16.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_16.Location = New System.Drawing.Point(211, 383)
        Me.txtVHF_16.Name = "txtVHF_16"
        Me.txtVHF_16.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_16.TabIndex = 97
        '
        'txtVHF_15
        '
        Me.txtVHF_15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_15.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_15.Location = New System.Drawing.Point(211, 361)
        Me.txtVHF_15.Name = "txtVHF_15"
        Me.txtVHF_15.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_15.TabIndex = 96
        '
        'txtVHF_14
        '
        Me.txtVHF_14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_14.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_14.Location = New System.Drawing.Point(211, 339)
        Me.txtVHF_14.Name = "txtVHF_14"
        Me.txtVHF_14.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_14.TabIndex = 95
        '
        'txtVHF_13
        '
        Me.txtVHF_13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_13.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_13.Location = New System.Drawing.Point(211, 317)
        Me.txtVHF_13.Name = "txtVHF_13"
        Me.txtVHF_13.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_13.TabIndex = 94
        '
        'txtVHF_12
        '
        Me.txtVHF_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_12.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_12.Location = New System.Drawing.Point(211, 295)
        Me.txtVHF_12.Name = "txtVHF_12"
        Me.txtVHF_12.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_12.TabIndex = 93
        '
        'txtVHF_11
        '
        Me.txtVHF_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_11.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_11.Location = New System.Drawing.Point(211, 273)
        Me.txtVHF_11.Name = "txtVHF_11"
        Me.txtVHF_11.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_11.TabIndex = 92
        '
        'txtVHF_10
        '
        Me.txtVHF_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_10.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_10.Location = New System.Drawing.Point(211, 251)
        Me.txtVHF_10.Name = "txtVHF_10"
        Me.txtVHF_10.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_10.TabIndex = 91
        '
        'txtVHF_9
        '
        Me.txtVHF_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_9.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_9.Location = New System.Drawing.Point(211, 229)
        Me.txtVHF_9.Name = "txtVHF_9"
        Me.txtVHF_9.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_9.TabIndex = 90
        '
        'txtVHF_8
        '
        Me.txtVHF_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_8.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_8.Location = New System.Drawing.Point(211, 207)
        Me.txtVHF_8.Name = "txtVHF_8"
        Me.txtVHF_8.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_8.TabIndex = 89
        '
        'txtVHF_7
        '
        Me.txtVHF_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_7.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
