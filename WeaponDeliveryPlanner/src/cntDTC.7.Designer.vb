Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.lblL_Elv_13.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_13.TabIndex = 336
        Me.lblL_Elv_13.Text = "00.000"
        Me.lblL_Elv_13.Visible = False
        '
        'lblL_Elv_14
        '
        Me.lblL_Elv_14.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_14.Location = New System.Drawing.Point(355, 40)
        Me.lblL_Elv_14.Name = "lblL_Elv_14"
        Me.lblL_Elv_14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_14.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_14.TabIndex = 337
        Me.lblL_Elv_14.Text = "00.000"
        Me.lblL_Elv_14.Visible = False
        '
        'lblLe_17
        '
        Me.lblLe_17.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_17.Location = New System.Drawing.Point(208, 96)
        Me.lblLe_17.Name = "lblLe_17"
        Me.lblLe_17.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_17.TabIndex = 387
        Me.lblLe_17.Text = "- E"
        '
        'lblL_Elv_15
        '
        Me.lblL_Elv_15.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_15.Location = New System.Drawing.Point(355, 59)
        Me.lblL_Elv_15.Name = "lblL_Elv_15"
        Me.lblL_Elv_15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_15.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_15.TabIndex = 338
        Me.lblL_Elv_15.Text = "00.000"
        Me.lblL_Elv_15.Visible = False
        '
        'lblLine_N_13
        '
        Me.lblLine_N_13.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_13.Location = New System.Drawing.Point(125, 21)
        Me.lblLine_N_13.Name = "lblLine_N_13"
        Me.lblLine_N_13.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_13.TabIndex = 359
        Me.lblLine_N_13.Text = "00,00.000"
        Me.lblLine_N_13.Visible = False
        '
        'lblLine_N_16
        '
        Me.lblLine_N_16.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_16.Location = New System.Drawing.Point(125, 78)
        Me.lblLine_N_16.Name = "lblLine_N_16"
        Me.lblLine_N_16.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_16.TabIndex = 362
        Me.lblLine_N_16.Text = "00,00.000"
        Me.lblLine_N_16.Visible = False
        '
        'lblLine_N_14
        '
        Me.lblLine_N_14.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_14.Location = New System.Drawing.Point(125, 40)
        Me.lblLine_N_14.Name = "lblLine_N_14"
        Me.lblLine_N_14.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_14.TabIndex = 360
        Me.lblLine_N_14.Text = "00,00.000"
        Me.lblLine_N_14.Visible = False
        '
        'lblLine_N_15
        '
        Me.lblLine_N_15.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_15.Location = New System.Drawing.Point(125, 59)
        Me.lblLine_N_15.Name = "lblLine_N_15"
        Me.lblLine_N_15.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_15.TabIndex = 361
        Me.lblLine_N_15.Text = "00,00.000"
        Me.lblLine_N_15.Visible = False
        '
        'lblLine_E_17
        '
        Me.lblLine_E_17.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_17.Location = New System.Drawing.Point(235, 96)
        Me.lblLine_E_17.Name = "lblLine_E_17"
        Me.lblLine_E_17.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_17.TabIndex = 411
        Me.lblLine_E_17.Text = "000,00.000"
        Me.lblLine_E_17.Visible = False
        '
        'lblLine_E_15
        '
        Me.lblLine_E_15.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_15.Location = New System.Drawing.Point(235, 59)
        Me.lblLine_E_15.Name = "lblLine_E_15"
        Me.lblLine_E_15.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_15.TabIndex = 409
        Me.lblLine_E_15.Text = "000,00.000"
        Me.lblLine_E_15.Visible = False
        '
        'lblLine_E_14
        '
        Me.lblLine_E_14.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_14.Location = New System.Drawing.Point(235, 40)
        Me.lblLine_E_14.Name = "lblLine_E_14"
        Me.lblLine_E_14.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_14.TabIndex = 408
        Me.lblLine_E_14.Text = "000,00.000"
        Me.lblLine_E_14.Visible = False
        '
        'lblLe_13
        '
        Me.lblLe_13.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_13.Location = New System.Drawing.Point(208, 21)
        Me.lblLe_13.Name = "lblLe_13"
        Me.lblLe_13.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_13.TabIndex = 383
        Me.lblLe_13.Text = "- E"
        '
        'lblLe_16
        '
        Me.lblLe_16.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_16.Location = New System.Drawing.Point(208, 78)
        Me.lblLe_16.Name = "lblLe_16"
        Me.lblLe_16.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_16.TabIndex = 386
        Me.lblLe_16.Text = "- E"
        '
        'lblLine_E_13
        '
        Me.lblLine_E_13.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_13.Location = New System.Drawing.Point(235, 21)
        Me.lblLine_E_13.Name = "lblLine_E_13"
        Me.lblLine_E_13.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_13.TabIndex = 407
        Me.lblLine_E_13.Text = "000,00.000"
        Me.lblLine_E_13.Visible = False
        '
        'lblLe_14
        '
        Me.lblLe_14.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_14.Location = New System.Drawing.Point(208, 40)
        Me.lblLe_14.Name = "lblLe_14"
        Me.lblLe_14.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_14.TabIndex = 384
        Me.lblLe_14.Text = "- E"
        '
        'lblLe_15
        '
        Me.lblLe_15.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_15.Location = New System.Drawing.Point(208, 59)
        Me.lblLe_15.Name = "lblLe_15"
        Me.lblLe_15.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_15.TabIndex = 385
        Me.lblLe_15.Text = "- E"
        '
        'lblLine_E_16
        '
        Me.lblLine_E_16.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_16.Location = New System.Drawing.Point(235, 78)
        Me.lblLine_E_16.Name = "lblLine_E_16"
        Me.lblLine_E_16.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_16.TabIndex = 410
        Me.lblLine_E_16.Text = "000,00.000"
        Me.lblLine_E_16.Visible = False
        '
        'grpLine1
        '
        Me.grpLine1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpLine1.Controls.Add(Me.btnChangeLine35)
        Me.grpLine1.Controls.Add(Me.lblL_6)
        Me.grpLine1.Controls.Add(Me.btnChangeLine34)
        Me.grpLine1.Controls.Add(Me.btnChangeLine33)
        Me.grpLine1.Controls.Add(Me.btnChangeLine32)
        Me.grpLine1.Controls.Add(Me.btnChangeLine31)
        Me.grpLine1.Controls.Add(Me.lblL_1)
        Me.grpLine1.Controls.Add(Me.btnChangeLine36)
        Me.grpLine1.Controls.Add(Me.lblL_2)
        Me.grpLine1.Controls.Add(Me.lblL_3)
        Me.grpLine1.Controls.Add(Me.lblL_4)
        Me.grpLine1.Controls.Add(Me.lblL_5)
        Me.grpLine1.Controls.Add(Me.lblL_Elv_1)
        Me.grpLine1.Controls.Add(Me.lblL_Elv_2)
        Me.grpLine1.Controls.Add(Me.lblLelv_5)
        Me.grpLine1.Controls.Add(Me.lblL_Elv_6)
        Me.grpLine1.Controls.Add(Me.lblL_Elv_3)
        Me.grpLine1.Controls.Add(Me.lblLelv_6)
        Me.grpLine1.Controls.Add(Me.lblLelv_4)
        Me.grpLine1.Controls.Add(Me.lblL_Elv_4)
        Me.grpLine1.Controls.Add(Me.lblLelv_3)
        Me.grpLine1.Controls.Add(Me.lblL_Elv_5)
        Me.grpLine1.Controls.Add(Me.lblLelv_2)
        Me.grpLine1.Controls.Add(Me.lblLine_N_1)
        Me.grpLine1.Controls.Add(Me.lblLelv_1)
        Me.grpLine1.Controls.Add(Me.lblLine_N_2)
        Me.grpLine1.Controls.Add(Me.lblLine_N_3)
        Me.grpLine1.Controls.Add(Me.lblLine_N_6)
        Me.grpLine1.Controls.Add(Me.lblLine_N_4)
        Me.grpLine1.Controls.Add(Me.lblLine_E_6)
        Me.grpLine1.Controls.Add(Me.lblLine_N_5)
        Me.grpLine1.Controls.Add(Me.lblLe_1)
        Me.grpLine1.Controls.Add(Me.lblLe_2)
        Me.grpLine1.Controls.Add(Me.lblLine_E_5)
        Me.grpLine1.Controls.Add(Me.lblLe_3)
        Me.grpLine1.Controls.Add(Me.lblLine_E_4)
        Me.grpLine1.Controls.Add(Me.lblLe_4)
        Me.grpLine1.Controls.Add(Me.lblLine_E_3)
        Me.grpLine1.Controls.Add(Me.lblLe_5)
        Me.grpLine1.Controls.Add(Me.lblLe_6)
        Me.grpLine1.Controls.Add(Me.lblLine_E_2)
        Me.grpLine1.Controls.Add(Me.lblLine_E_1)
        Me.grpLine1.ForeColor = System.Drawing.Color.White
        Me.grpLine1.Location = New System.Drawing.Point(9, 16)
        Me.grpLine1.Name = "grpLine1"
        Me.grpLine1.Size = New System.Drawing.Size(641, 142)
        Me.grpLine1.TabIndex = 439
        Me.grpLine1.TabStop = False
        Me.grpLine1.Text = "Line 1"
        '
        'btnChangeLine35
        '
        Me.btnChangeLine35.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine35.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine35.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine35.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine35.Location = New System.Drawing.Point(555, 92)
        Me.btnChangeLine35.Name = "btnChangeLine35"
        Me.btnChangeLine35.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine35.TabIndex = 428
        Me.btnChangeLine35.Text = "Change 35"
        Me.btnChangeLine35.UseVisualStyleBackColor = False
        '
        'lblL_6
        '
        Me.lblL_6.AutoSize = True
        Me.lblL_6.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_6.Location = New System.Drawing.Point(7, 112)
        Me.lblL_6.Name = "lblL_6"
        Me.lblL_6.Size = New System.Drawing.Size(108, 16)
        Me.lblL_6.TabIndex = 221
        Me.lblL_6.Text = "Line Point 36: N"
        '
        'btnChangeLine34
        '
        Me.btnChangeLine34.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine34.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine34.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine34.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine34.Location = New System.Drawing.Point(555, 73)
        Me.btnChangeLine34.Name = "btnChangeLine34"
        Me.btnChangeLine34.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine34.TabIndex = 427
        Me.btnChangeLine34.Text = "Change 34"
        Me.btnChangeLine34.UseVisualStyleBackColor = False
        '
        'btnChangeLine33
        '
        Me.btnChangeLine33.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine33.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine33.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine33.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine33.Location = New System.Drawing.Point(555, 55)
        Me.btnChangeLine33.Name = "btnChangeLine33"
        Me.btnChangeLine33.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine33.TabIndex = 426
        Me.btnChangeLine33.Text = "Change 33"
        Me.btnChangeLine33.UseVisualStyleBackColor = False
        '
        'btnChangeLine32
        '
        Me.btnChangeLine32.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine32.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine32.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine32.Location = New System.Drawing.Point(555, 37)
        Me.btnChangeLine32.Name = "btnChangeLine32"
        Me.btnChangeLine32.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine32.TabIndex = 425
        Me.btnChangeLine32.Text = "Change 32"
        Me.btnChangeLine32.UseVisualStyleBackColor = False
        '
        'btnChangeLine31
        '
        Me.btnChangeLine31.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine31.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine31.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine31.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine31.Location = New System.Drawing.Point(555, 19)
        Me.btnChangeLine31.Name = "btnChangeLine31"
        Me.btnChangeLine31.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine31.TabIndex = 424
        Me.btnChangeLine31.Text = "Change 31"
        Me.btnChangeLine31.UseVisualStyleBackColor = False
        '
        'lblL_1
        '
        Me.lblL_1.AutoSize = True
        Me.lblL_1.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_1.Location = New System.Drawing.Point(7, 22)
        Me.lblL_1.Name = "lblL_1"
        Me.lblL_1.Size = New System.Drawing.Size(108, 16)
        Me.lblL_1.TabIndex = 178
        Me.lblL_1.Text = "Line Point 31: N"
        '
        'btnChangeLine36
        '
        Me.btnChangeLine36.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine36.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine36.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine36.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine36.Location = New System.Drawing.Point(555, 111)
        Me.btnChangeLine36.Name = "btnChangeLine36"
        Me.btnChangeLine36.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine36.TabIndex = 429
        Me.btnChangeLine36.Text = "Change 36"
        Me.btnChangeLine36.UseVisualStyleBackColor = False
        '
        'lblL_2
        '
        Me.lblL_2.AutoSize = True
        Me.lblL_2.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_2.Location = New System.Drawing.Point(7, 40)
        Me.lblL_2.Name = "lblL_2"
        Me.lblL_2.Size = New System.Drawing.Size(108, 16)
        Me.lblL_2.TabIndex = 189
        Me.lblL_2.Text = "Line Point 32: N"
        '
        'lblL_3
        '
        Me.lblL_3.AutoSize = True
        Me.lblL_3.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_3.Location = New System.Drawing.Point(7, 57)
        Me.lblL_3.Name = "lblL_3"
        Me.lblL_3.Size = New System.Drawing.Size(108, 16)
        Me.lblL_3.TabIndex = 200
        Me.lblL_3.Text = "Line Point 33: N"
        '
        'lblL_4
        '
        Me.lblL_4.AutoSize = True
        Me.lblL_4.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_4.Location = New System.Drawing.Point(7, 76)
        Me.lblL_4.Name = "lblL_4"
        Me.lblL_4.Size = New System.Drawing.Size(108, 16)
        Me.lblL_4.TabIndex = 207
        Me.lblL_4.Text = "Line Point 34: N"
        '
        'lblL_5
        '
        Me.lblL_5.AutoSize = True
        Me.lblL_5.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_5.Location = New System.Drawing.Point(7, 94)
        Me.lblL_5.Name = "lblL_5"
        Me.lblL_5.Size = New System.Drawing.Size(108, 16)
        Me.lblL_5.TabIndex = 214
        Me.lblL_5.Text = "Line Point 35: N"
        '
        'lblL_Elv_1
        '
        Me.lblL_Elv_1.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_1.Location = New System.Drawing.Point(355, 22)
        Me.lblL_Elv_1.Name = "lblL_Elv_1"
        Me.lblL_Elv_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_1.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_1.TabIndex = 324
        Me.lblL_Elv_1.Text = "00.000"
        Me.lblL_Elv_1.Visible = False
        '
        'lblL_Elv_2
        '
        Me.lblL_Elv_2.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_2.Location = New System.Drawing.Point(355, 40)
        Me.lblL_Elv_2.Name = "lblL_Elv_2"
        Me.lblL_Elv_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_2.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_2.TabIndex = 325
        Me.lblL_Elv_2.Text = "00.000"
        Me.lblL_Elv_2.Visible = False
        '
        'lblLelv_5
        '
        Me.lblLelv_5.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_5.Location = New System.Drawing.Point(328, 94)
        Me.lblLelv_5.Name = "lblLelv_5"
        Me.lblLelv_5.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_5.TabIndex = 423
        Me.lblLelv_5.Text = "Elv"
        '
        'lblL_Elv_6
        '
        Me.lblL_Elv_6.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_6.Location = New System.Drawing.Point(355, 112)
        Me.lblL_Elv_6.Name = "lblL_Elv_6"
        Me.lblL_Elv_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_6.Size = New System.Drawing.Size(60, 20)
        Me.lblL_Elv_6.TabIndex = 329
        Me.lblL_Elv_6.Text = "00.000"
        Me.lblL_Elv_6.Visible = False
        '
        'lblL_Elv_3
        '
        Me.lblL_Elv_3.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_3.Location = New System.Drawing.Point(355, 57)
        Me.lblL_Elv_3.Name = "lblL_Elv_3"
        Me.lblL_Elv_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_3.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_3.TabIndex = 326
        Me.lblL_Elv_3.Text = "00.000"
        Me.lblL_Elv_3.Visible = False
        '
        'lblLelv_6
        '
        Me.lblLelv_6.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_6.Location = New System.Drawing.Point(328, 112)
        Me.lblLelv_6.Name = "lblLelv_6"
        Me.lblLelv_6.Size = New System.Drawing.Size(29, 20)
        Me.lblLelv_6.TabIndex = 424
        Me.lblLelv_6.Text = "Elv"
        '
        'lblLelv_4
        '
        Me.lblLelv_4.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_4.Location = New System.Drawing.Point(328, 76)
        Me.lblLelv_4.Name = "lblLelv_4"
        Me.lblLelv_4.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_4.TabIndex = 422
        Me.lblLelv_4.Text = "Elv"
        '
        'lblL_Elv_4
        '
        Me.lblL_Elv_4.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_4.Location = New System.Drawing.Point(355, 76)
        Me.lblL_Elv_4.Name = "lblL_Elv_4"
        Me.lblL_Elv_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_4.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_4.TabIndex = 327
        Me.lblL_Elv_4.Text = "00.000"
        Me.lblL_Elv_4.Visible = False
        '
        'lblLelv_3
        '
        Me.lblLelv_3.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_3.Location = New System.Drawing.Point(328, 57)
        Me.lblLelv_3.Name = "lblLelv_3"
        Me.lblLelv_3.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_3.TabIndex = 421
        Me.lblLelv_3.Text = "Elv"
        '
        'lblL_Elv_5
        '
        Me.lblL_Elv_5.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_5.Location = New System.Drawing.Point(355, 94)
        Me.lblL_Elv_5.Name = "lblL_Elv_5"
        Me.lblL_Elv_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_5.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_5.TabIndex = 328
        Me.lblL_Elv_5.Text = "00.000"
        Me.lblL_Elv_5.Visible = False
        '
        'lblLelv_2
        '
        Me.lblLelv_2.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_2.Location = New System.Drawing.Point(328, 40)
        Me.lblLelv_2.Name = "lblLelv_2"
        Me.lblLelv_2.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_2.TabIndex = 420
        Me.lblLelv_2.Text = "Elv"
        '
        'lblLine_N_1
        '
        Me.lblLine_N_1.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_1.Location = New System.Drawing.Point(125, 22)
        Me.lblLine_N_1.Name = "lblLine_N_1"
        Me.lblLine_N_1.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_1.TabIndex = 347
        Me.lblLine_N_1.Text = "00,00.000"
        Me.lblLine_N_1.Visible = False
        '
        'lblLelv_1
        '
        Me.lblLelv_1.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_1.Location = New System.Drawing.Point(328, 22)
        Me.lblLelv_1.Name = "lblLelv_1"
        Me.lblLelv_1.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_1.TabIndex = 419
        Me.lblLelv_1.Text = "Elv"
        '
        'lblLine_N_2
        '
        Me.lblLine_N_2.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_2.Location = New System.Drawing.Point(125, 40)
        Me.lblLine_N_2.Name = "lblLine_N_2"
        Me.lblLine_N_2.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_2.TabIndex = 348
        Me.lblLine_N_2.Text = "00,00.000"
        Me.lblLine_N_2.Visible = False
        '
        'lblLine_N_3
        '
        Me.lblLine_N_3.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_3.Location = New System.Drawing.Point(125, 57)
        Me.lblLine_N_3.Name = "lblLine_N_3"
        Me.lblLine_N_3.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_3.TabIndex = 349
        Me.lblLine_N_3.Text = "00,00.000"
        Me.lblLine_N_3.Visible = False
        '
        'lblLine_N_6
        '
        Me.lblLine_N_6.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_6.Location = New System.Drawing.Point(124, 112)
        Me.lblLine_N_6.Name = "lblLine_N_6"
        Me.lblLine_N_6.Size = New System.Drawing.Size(80, 20)
        Me.lblLine_N_6.TabIndex = 352
        Me.lblLine_N_6.Text = "00,00.000"
        Me.lblLine_N_6.Visible = False
        '
        'lblLine_N_4
        '
        Me.lblLine_N_4.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_4.Location = New System.Drawing.Point(125, 76)
        Me.lblLine_N_4.Name = "lblLine_N_4"
        Me.lblLine_N_4.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_4.TabIndex = 350
        Me.lblLine_N_4.Text = "00,00.000"
        Me.lblLine_N_4.Visible = False
        '
        'lblLine_E_6
        '
        Me.lblLine_E_6.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_6.Location = New System.Drawing.Point(235, 112)
        Me.lblLine_E_6.Name = "lblLine_E_6"
        Me.lblLine_E_6.Size = New System.Drawing.Size(88, 20)
        Me.lblLine_E_6.TabIndex = 400
        Me.lblLine_E_6.Text = "000,00.000"
        Me.lblLine_E_6.Visible = False
        '
        'lblLine_N_5
        '
        Me.lblLine_N_5.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_5.Location = New System.Drawing.Point(125, 94)
        Me.lblLine_N_5.Name = "lblLine_N_5"
        Me.lblLine_N_5.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_5.TabIndex = 351
        Me.lblLine_N_5.Text = "00,00.000"
        Me.lblLine_N_5.Visible = False
        '
        'lblLe_1
        '
        Me.lblLe_1.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_1.Location = New System.Drawing.Point(208, 22)
        Me.lblLe_1.Name = "lblLe_1"
        Me.lblLe_1.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_1.TabIndex = 371
        Me.lblLe_1.Text = "- E"
        '
        'lblLe_2
        '
        Me.lblLe_2.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_2.Location = New System.Drawing.Point(208, 40)
        Me.lblLe_2.Name = "lblLe_2"
        Me.lblLe_2.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_2.TabIndex = 372
        Me.lblLe_2.Text = "- E"
        '
        'lblLine_E_5
        '
        Me.lblLine_E_5.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_5.Location = New System.Drawing.Point(235, 94)
        Me.lblLine_E_5.Name = "lblLine_E_5"
        Me.lblLine_E_5.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_5.TabIndex = 399
        Me.lblLine_E_5.Text = "000,00.000"
        Me.lblLine_E_5.Visible = False
        '
        'lblLe_3
        '
        Me.lblLe_3.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_3.Location = New System.Drawing.Point(208, 57)
        Me.lblLe_3.Name = "lblLe_3"
        Me.lblLe_3.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_3.TabIndex = 373
        Me.lblLe_3.Text = "- E"
        '
        'lblLine_E_4
        '
        Me.lblLine_E_4.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_4.Location = New System.Drawing.Point(235, 76)
        Me.lblLine_E_4.Name = "lblLine_E_4"
        Me.lblLine_E_4.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_4.TabIndex = 398
        Me.lblLine_E_4.Text = "000,00.000"
        Me.lblLine_E_4.Visible = False
        '
        'lblLe_4
        '
        Me.lblLe_4.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_4.Location = New System.Drawing.Point(208, 76)
        Me.lblLe_4.Name = "lblLe_4"
        Me.lblLe_4.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_4.TabIndex = 374
        Me.lblLe_4.Text = "- E"
        '
        'lblLine_E_3
        '
        Me.lblLine_E_3.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_3.Location = New System.Drawing.Point(235, 57)
        Me.lblLine_E_3.Name = "lblLine_E_3"
        Me.lblLine_E_3.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_3.TabIndex = 397
        Me.lblLine_E_3.Text = "000,00.000"
        Me.lblLine_E_3.Visible = False
        '
        'lblLe_5
        '
        Me.lblLe_5.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_5.Location = New System.Drawing.Point(208, 94)
        Me.lblLe_5.Name = "lblLe_5"
        Me.lblLe_5.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_5.TabIndex = 375
        Me.lblLe_5.Text = "- E"
        '
        'lblLe_6
        '
        Me.lblLe_6.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_6.Location = New System.Drawing.Point(208, 112)
        Me.lblLe_6.Name = "lblLe_6"
        Me.lblLe_6.Size = New System.Drawing.Size(28, 20)
        Me.lblLe_6.TabIndex = 376
        Me.lblLe_6.Text = "- E"
        '
        'lblLine_E_2
        '
        Me.lblLine_E_2.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_2.Location = New System.Drawing.Point(235, 40)
        Me.lblLine_E_2.Name = "lblLine_E_2"
        Me.lblLine_E_2.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_2.TabIndex = 396
        Me.lblLine_E_2.Text = "000,00.000"
        Me.lblLine_E_2.Visible = False
        '
        'lblLine_E_1
        '
        Me.lblLine_E_1.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_1.Location = New System.Drawing.Point(235, 22)
        Me.lblLine_E_1.Name = "lblLine_E_1"
        Me.lblLine_E_1.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_1.TabIndex = 395
        Me.lblLine_E_1.Text = "000,00.000"
        Me.lblLine_E_1.Visible = False
        '
        'grpLine4
        '
        Me.grpLine4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpLine4.Controls.Add(Me.btnChangeLine54)
        Me.grpLine4.Controls.Add(Me.btnChangeLine53)
        Me.grpLine4.Controls.Add(Me.lblLelv_24)
        Me.grpLine4.Controls.Add(Me.lblLelv_23)
        Me.grpLine4.Controls.Add(Me.lblL_23)
        Me.grpLine4.Controls.Add(Me.lblL_24)
        Me.grpLine4.Controls.Add(Me.lblL_Elv_23)
        Me.grpLine4.Controls.Add(Me.lblL_Elv_24)
        Me.grpLine4.Controls.Add(Me.lblLine_N_23)
        Me.grpLine4.Controls.Add(Me.lblLine_N_24)
        Me.grpLine4.Controls.Add(Me.lblLe_23)
        Me.grpLine4.Controls.Add(Me.lblLe_24)
        Me.grpLine4.Controls.Add(Me.lblLine_E_24)
        Me.grpLine4.Controls.Add(Me.lblLine_E_23)
        Me.grpLine4.Controls.Add(Me.btnChangeLine52)
        Me.grpLine4.Controls.Add(Me.btnChangeLine51)
        Me.grpLine4.Controls.Add(Me.lblLelv_22)
        Me.grpLine4.Controls.Add(Me.lblLelv_21)
        Me.grpLine4.Controls.Add(Me.lblL_21)
        Me.grpLine4.Controls.Add(Me.lblL_22)
        Me.grpLine4.Controls.Add(Me.lblL_Elv_21)
        Me.grpLine4.Controls.Add(Me.lblL_Elv_22)
        Me.grpLine4.Controls.Add(Me.lblLine_N_21)
        Me.grpLine4.Controls.Add(Me.lblLine_N_22)
        Me.grpLine4.Controls.Add(Me.lblLe_21)
        Me.grpLine4.Controls.Add(Me.lblLe_22)
        Me.grpLine4.Controls.Add(Me.lblLine_E_22)
        Me.grpLine4.Controls.Add(Me.lblLine_E_21)
        Me.grpLine4.Controls.Add(Me.btnChangeLine50)
        Me.grpLine4.Controls.Add(Me.btnChangeLine49)
        Me.grpLine4.Controls.Add(Me.lblLelv_20)
        Me.grpLine4.Controls.Add(Me.lblLelv_19)
        Me.grpLine4.Controls.Add(Me.lblL_19)
        Me.grpLine4.Controls.Add(Me.lblL_20)
        Me.grpLine4.Controls.Add(Me.lblL_Elv_19)
        Me.grpLine4.Controls.Add(Me.lblL_Elv_20)
        Me.grpLine4.Controls.Add(Me.lblLine_N_19)
        Me.grpLine4.Controls.Add(Me.lblLine_N_20)
        Me.grpLine4.Controls.Add(Me.lblLe_19)
        Me.grpLine4.Controls.Add(Me.lblLe_20)
        Me.grpLine4.Controls.Add(Me.lblLine_E_20)
        Me.grpLine4.Controls.Add(Me.lblLine_E_19)
        Me.grpLine4.ForeColor = System.Drawing.Color.White
        Me.grpLine4.Location = New System.Drawing.Point(9, 460)
        Me.grpLine4.Name = "grpLine4"
        Me.grpLine4.Size = New System.Drawing.Size(641, 142)
        Me.grpLine4.TabIndex = 440
        Me.grpLine4.TabStop = False
        Me.grpLine4.Text = "Line 4"
        '
        'btnChangeLine54
        '
        Me.btnChangeLine54.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine54.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine54.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine54.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine54.Location = New System.Drawing.Point(555, 114)
        Me.btnChangeLine54.Name = "btnChangeLine54"
        Me.btnChangeLine54.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine54.TabIndex = 471
        Me.btnChangeLine54.Text = "Change 54"
        Me.btnChangeLine54.UseVisualStyleBackColor = False
        '
        'btnChangeLine53
        '
        Me.btnChangeLine53.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine53.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine53.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine53.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine53.Location = New System.Drawing.Point(555, 95)
        Me.btnChangeLine53.Name = "btnChangeLine53"
        Me.btnChangeLine53.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine53.TabIndex = 470
        Me.btnChangeLine53.Text = "Change 53"
        Me.btnChangeLine53.UseVisualStyleBackColor = False
        '
        'lblLelv_24
        '
        Me.lblLelv_24.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_24.Location = New System.Drawing.Point(328, 116)
        Me.lblLelv_24.Name = "lblLelv_24"
        Me.lblLelv_24.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_24.TabIndex = 469
        Me.lblLelv_24.Text = "Elv"
        '
        'lblLelv_23
        '
        Me.lblLelv_23.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_23.Location = New System.Drawing.Point(328, 97)
        Me.lblLelv_23.Name = "lblLelv_23"
        Me.lblLelv_23.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_23.TabIndex = 468
        Me.lblLelv_23.Text = "Elv"
        '
        'lblL_23
        '
        Me.lblL_23.AutoSize = True
        Me.lblL_23.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_23.Location = New System.Drawing.Point(7, 97)
        Me.lblL_23.Name = "lblL_23"
        Me.lblL_23.Size = New System.Drawing.Size(108, 16)
        Me.lblL_23.TabIndex = 458
        Me.lblL_23.Text = "Line Point 53: N"
        '
        'lblL_24
        '
        Me.lblL_24.AutoSize = True
        Me.lblL_24.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_24.Location = New System.Drawing.Point(7, 116)
        Me.lblL_24.Name = "lblL_24"
        Me.lblL_24.Size = New System.Drawing.Size(108, 16)
        Me.lblL_24.TabIndex = 459
        Me.lblL_24.Text = "Line Point 54: N"
        '
        'lblL_Elv_23
        '
        Me.lblL_Elv_23.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_23.Location = New System.Drawing.Point(355, 97)
        Me.lblL_Elv_23.Name = "lblL_Elv_23"
        Me.lblL_Elv_23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_23.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_23.TabIndex = 460
        Me.lblL_Elv_23.Text = "00.000"
        Me.lblL_Elv_23.Visible = False
        '
        'lblL_Elv_24
        '
        Me.lblL_Elv_24.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_24.Location = New System.Drawing.Point(355, 116)
        Me.lblL_Elv_24.Name = "lblL_Elv_24"
        Me.lblL_Elv_24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_24.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_24.TabIndex = 461
        Me.lblL_Elv_24.Text = "00.000"
        Me.lblL_Elv_24.Visible = False
        '
        'lblLine_N_23
        '
        Me.lblLine_N_23.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_23.Location = New System.Drawing.Point(125, 97)
        Me.lblLine_N_23.Name = "lblLine_N_23"
        Me.lblLine_N_23.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_23.TabIndex = 462
        Me.lblLine_N_23.Text = "00,00.000"
        Me.lblLine_N_23.Visible = False
        '
        'lblLine_N_24
        '
        Me.lblLine_N_24.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_24.Location = New System.Drawing.Point(125, 116)
        Me.lblLine_N_24.Name = "lblLine_N_24"
        Me.lblLine_N_24.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_24.TabIndex = 463
        Me.lblLine_N_24.Text = "00,00.000"
        Me.lblLine_N_24.Visible = False
        '
        'lblLe_23
        '
        Me.lblLe_23.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_23.Location = New System.Drawing.Point(208, 97)
        Me.lblLe_23.Name = "lblLe_23"
        Me.lblLe_23.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_23.TabIndex = 464
        Me.lblLe_23.Text = "- E"
        '
        'lblLe_24
        '
        Me.lblLe_24.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_24.Location = New System.Drawing.Point(208, 116)
        Me.lblLe_24.Name = "lblLe_24"
        Me.lblLe_24.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_24.TabIndex = 465
        Me.lblLe_24.Text = "- E"
        '
        'lblLine_E_24
        '
        Me.lblLine_E_24.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_24.Location = New System.Drawing.Point(235, 116)
        Me.lblLine_E_24.Name = "lblLine_E_24"
        Me.lblLine_E_24.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_24.TabIndex = 467
        Me.lblLine_E_24.Text = "000,00.000"
        Me.lblLine_E_24.Visible = False
        '
        'lblLine_E_23
        '
        Me.lblLine_E_23.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_23.Location = New System.Drawing.Point(235, 97)
        Me.lblLine_E_23.Name = "lblLine_E_23"
        Me.lblLine_E_23.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_23.TabIndex = 466
        Me.lblLine_E_23.Text = "000,00.000"
        Me.lblLine_E_23.Visible = False
        '
        'btnChangeLine52
        '
        Me.btnChangeLine52.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine52.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine52.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine52.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine52.Location = New System.Drawing.Point(555, 76)
        Me.btnChangeLine52.Name = "btnChangeLine52"
        Me.btnChangeLine52.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine52.TabIndex = 457
        Me.btnChangeLine52.Text = "Change 52"
        Me.btnChangeLine52.UseVisualStyleBackColor = False
        '
        'btnChangeLine51
        '
        Me.btnChangeLine51.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine51.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine51.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine51.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine51.Location = New System.Drawing.Point(555, 57)
        Me.btnChangeLine51.Name = "btnChangeLine51"
        Me.btnChangeLine51.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine51.TabIndex = 456
        Me.btnChangeLine51.Text = "Change 51"
        Me.btnChangeLine51.UseVisualStyleBackColor = False
        '
        'lblLelv_22
        '
        Me.lblLelv_22.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_22.Location = New System.Drawing.Point(328, 78)
        Me.lblLelv_22.Name = "lblLelv_22"
        Me.lblLelv_22.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_22.TabIndex = 455
        Me.lblLelv_22.Text = "Elv"
        '
        'lblLelv_21
        '
        Me.lblLelv_21.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_21.Location = New System.Drawing.Point(328, 59)
        Me.lblLelv_21.Name = "lblLelv_21"
        Me.lblLelv_21.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_21.TabIndex = 454
        Me.lblLelv_21.Text = "Elv"
        '
        'lblL_21
        '
        Me.lblL_21.AutoSize = True
        Me.lblL_21.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_21.Location = New System.Drawing.Point(7, 59)
        Me.lblL_21.Name = "lblL_21"
        Me.lblL_21.Size = New System.Drawing.Size(108, 16)
        Me.lblL_21.TabIndex = 444
        Me.lblL_21.Text = "Line Point 51: N"
        '
        'lblL_22
        '
        Me.lblL_22.AutoSize = True
        Me.lblL_22.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_22.Location = New System.Drawing.Point(7, 78)
        Me.lblL_22.Name = "lblL_22"
        Me.lblL_22.Size = New System.Drawing.Size(108, 16)
        Me.lblL_22.TabIndex = 445
        Me.lblL_22.Text = "Line Point 52: N"
        '
        'lblL_Elv_21
        '
        Me.lblL_Elv_21.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_21.Location = New System.Drawing.Point(355, 59)
        Me.lblL_Elv_21.Name = "lblL_Elv_21"
        Me.lblL_Elv_21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_21.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_21.TabIndex = 446
        Me.lblL_Elv_21.Text = "00.000"
        Me.lblL_Elv_21.Visible = False
        '
        'lblL_Elv_22
        '
        Me.lblL_Elv_22.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_22.Location = New System.Drawing.Point(355, 78)
        Me.lblL_Elv_22.Name = "lblL_Elv_22"
        Me.lblL_Elv_22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_22.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_22.TabIndex = 447
        Me.lblL_Elv_22.Text = "00.000"
        Me.lblL_Elv_22.Visible = False
        '
        'lblLine_N_21
        '
        Me.lblLine_N_21.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_21.Location = New System.Drawing.Point(125, 59)
        Me.lblLine_N_21.Name = "lblLine_N_21"
        Me.lblLine_N_21.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_21.TabIndex = 448
        Me.lblLine_N_21.Text = "00,00.000"
        Me.lblLine_N_21.Visible = False
        '
        'lblLine_N_22
        '
        Me.lblLine_N_22.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_22.Location = New System.Drawing.Point(125, 78)
        Me.lblLine_N_22.Name = "lblLine_N_22"
        Me.lblLine_N_22.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_22.TabIndex = 449
        Me.lblLine_N_22.Text = "00,00.000"
        Me.lblLine_N_22.Visible = False
        '
        'lblLe_21
        '
        Me.lblLe_21.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_21.Location = New System.Drawing.Point(208, 59)
        Me.lblLe_21.Name = "lblLe_21"
        Me.lblLe_21.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_21.TabIndex = 450
        Me.lblLe_21.Text = "- E"
        '
        'lblLe_22
        '
        Me.lblLe_22.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_22.Location = New System.Drawing.Point(208, 78)
        Me.lblLe_22.Name = "lblLe_22"
        Me.lblLe_22.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_22.TabIndex = 451
        Me.lblLe_22.Text = "- E"
        '
        'lblLine_E_22
        '
        Me.lblLine_E_22.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_22.Location = New System.Drawing.Point(235, 78)
        Me.lblLine_E_22.Name = "lblLine_E_22"
        Me.lblLine_E_22.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_22.TabIndex = 453
        Me.lblLine_E_22.Text = "000,00.000"
        Me.lblLine_E_22.Visible = False
        '
        'lblLine_E_21
        '
        Me.lblLine_E_21.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_21.Location = New System.Drawing.Point(235, 59)
        Me.lblLine_E_21.Name = "lblLine_E_21"
        Me.lblLine_E_21.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_21.TabIndex = 452
        Me.lblLine_E_21.Text = "000,00.000"
        Me.lblLine_E_21.Visible = False
        '
        'btnChangeLine50
        '
        Me.btnChangeLine50.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine50.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine50.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine50.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine50.Location = New System.Drawing.Point(555, 38)
        Me.btnChangeLine50.Name = "btnChangeLine50"
        Me.btnChangeLine50.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine50.TabIndex = 443
        Me.btnChangeLine50.Text = "Change 50"
        Me.btnChangeLine50.UseVisualStyleBackColor = False
        '
        'btnChangeLine49
        '
        Me.btnChangeLine49.BackColor = System.Drawing.Color.Silver
        Me.btnChangeLine49.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeLine49.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeLine49.ForeColor = System.Drawing.Color.Black
        Me.btnChangeLine49.Location = New System.Drawing.Point(555, 19)
        Me.btnChangeLine49.Name = "btnChangeLine49"
        Me.btnChangeLine49.Size = New System.Drawing.Size(80, 17)
        Me.btnChangeLine49.TabIndex = 442
        Me.btnChangeLine49.Text = "Change 49"
        Me.btnChangeLine49.UseVisualStyleBackColor = False
        '
        'lblLelv_20
        '
        Me.lblLelv_20.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_20.Location = New System.Drawing.Point(328, 40)
        Me.lblLelv_20.Name = "lblLelv_20"
        Me.lblLelv_20.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_20.TabIndex = 438
        Me.lblLelv_20.Text = "Elv"
        '
        'lblLelv_19
        '
        Me.lblLelv_19.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLelv_19.Location = New System.Drawing.Point(328, 21)
        Me.lblLelv_19.Name = "lblLelv_19"
        Me.lblLelv_19.Size = New System.Drawing.Size(29, 15)
        Me.lblLelv_19.TabIndex = 437
        Me.lblLelv_19.Text = "Elv"
        '
        'lblL_19
        '
        Me.lblL_19.AutoSize = True
        Me.lblL_19.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_19.Location = New System.Drawing.Point(7, 21)
        Me.lblL_19.Name = "lblL_19"
        Me.lblL_19.Size = New System.Drawing.Size(108, 16)
        Me.lblL_19.TabIndex = 278
        Me.lblL_19.Text = "Line Point 49: N"
        '
        'lblL_20
        '
        Me.lblL_20.AutoSize = True
        Me.lblL_20.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_20.Location = New System.Drawing.Point(7, 40)
        Me.lblL_20.Name = "lblL_20"
        Me.lblL_20.Size = New System.Drawing.Size(108, 16)
        Me.lblL_20.TabIndex = 279
        Me.lblL_20.Text = "Line Point 50: N"
        '
        'lblL_Elv_19
        '
        Me.lblL_Elv_19.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_19.Location = New System.Drawing.Point(355, 21)
        Me.lblL_Elv_19.Name = "lblL_Elv_19"
        Me.lblL_Elv_19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_19.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_19.TabIndex = 342
        Me.lblL_Elv_19.Text = "00.000"
        Me.lblL_Elv_19.Visible = False
        '
        'lblL_Elv_20
        '
        Me.lblL_Elv_20.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL_Elv_20.Location = New System.Drawing.Point(355, 40)
        Me.lblL_Elv_20.Name = "lblL_Elv_20"
        Me.lblL_Elv_20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblL_Elv_20.Size = New System.Drawing.Size(60, 15)
        Me.lblL_Elv_20.TabIndex = 343
        Me.lblL_Elv_20.Text = "00.000"
        Me.lblL_Elv_20.Visible = False
        '
        'lblLine_N_19
        '
        Me.lblLine_N_19.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_19.Location = New System.Drawing.Point(125, 21)
        Me.lblLine_N_19.Name = "lblLine_N_19"
        Me.lblLine_N_19.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_19.TabIndex = 365
        Me.lblLine_N_19.Text = "00,00.000"
        Me.lblLine_N_19.Visible = False
        '
        'lblLine_N_20
        '
        Me.lblLine_N_20.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_N_20.Location = New System.Drawing.Point(125, 40)
        Me.lblLine_N_20.Name = "lblLine_N_20"
        Me.lblLine_N_20.Size = New System.Drawing.Size(80, 15)
        Me.lblLine_N_20.TabIndex = 366
        Me.lblLine_N_20.Text = "00,00.000"
        Me.lblLine_N_20.Visible = False
        '
        'lblLe_19
        '
        Me.lblLe_19.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_19.Location = New System.Drawing.Point(208, 21)
        Me.lblLe_19.Name = "lblLe_19"
        Me.lblLe_19.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_19.TabIndex = 389
        Me.lblLe_19.Text = "- E"
        '
        'lblLe_20
        '
        Me.lblLe_20.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLe_20.Location = New System.Drawing.Point(208, 40)
        Me.lblLe_20.Name = "lblLe_20"
        Me.lblLe_20.Size = New System.Drawing.Size(28, 15)
        Me.lblLe_20.TabIndex = 390
        Me.lblLe_20.Text = "- E"
        '
        'lblLine_E_20
        '
        Me.lblLine_E_20.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_20.Location = New System.Drawing.Point(235, 40)
        Me.lblLine_E_20.Name = "lblLine_E_20"
        Me.lblLine_E_20.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_20.TabIndex = 414
        Me.lblLine_E_20.Text = "000,00.000"
        Me.lblLine_E_20.Visible = False
        '
        'lblLine_E_19
        '
        Me.lblLine_E_19.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine_E_19.Location = New System.Drawing.Point(235, 21)
        Me.lblLine_E_19.Name = "lblLine_E_19"
        Me.lblLine_E_19.Size = New System.Drawing.Size(88, 15)
        Me.lblLine_E_19.TabIndex = 413
        Me.lblLine_E_19.Text = "000,00.000"
        Me.lblLine_E_19.Visible = False
        '
        'grpLine
        '
        Me.grpLine.BackColor = System.Drawing.Color.Transparent
        Me.grpLine.Controls.Add(Me.lblExplanation)
        Me.grpLine.Controls.Add(Me.btnChangeArea)
        Me.grpLine.Controls.Add(Me.lblLine_3)
        Me.grpLine.Controls.Add(Me.lblLine_2)
        Me.grpLine.Controls.Add(Me.lblLine_4)
        Me.grpLine.Controls.Add(Me.lblLine_1)
        Me.grpLine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLine.ForeColor = System.Drawing.Color.White
        Me.grpLine.Location = New System.Drawing.Point(20, 420)
        Me.grpLine.Name = "grpLine"
        Me.grpLine.Size = New System.Drawing.Size(266, 195)
        Me.grpLine.TabIndex = 452
        Me.grpLine.TabStop = False
        Me.grpLine.Text = "Lines"
        '
        'lblExplanation
        '
        Me.lblExplanation.Location = New System.Drawing.Point(7, 146)
        Me.lblExplanation.Name = "lblExplanation"
        Me.lblExplanation.Size = New System.Drawing.Size(226, 41)
        Me.lblExplanation.TabIndex = 384
        Me.lblExplanation.Text = "A ""Random line"" is not a saved area. It is a line used in the theater like a FLOT" & _
    " line."
        '
        'btnChangeArea
        '
        Me.btnChangeArea.BackColor = System.Drawing.SystemColors.Control
        Me.btnChangeArea.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangeArea.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeArea.ForeColor = System.Drawing.Color.Black
        Me.btnChangeArea.Location = New System.Drawing.Point(15, 21)
        Me.btnChangeArea.Name = "btnChangeArea"
        Me.btnChangeArea.Size = New System.Drawing.Size(235, 30)
        Me.btnChangeArea.TabIndex = 383
        Me.btnChangeArea.Text = "Change Area"
        Me.btnChangeArea.UseVisualStyleBackColor = False
        '
        'lblLine_3
        '
        Me.lblLine_3.AutoSize = True
        Me.lblLine_3.Location = New System.Drawing.Point(5, 102)
        Me.lblLine_3.Name = "lblLine_3"
        Me.lblLine_3.Size = New System.Drawing.Size(21, 18)
        Me.lblLine_3.TabIndex = 365
        Me.lblLine_3.Text = "3:"
        '
        'lblLine_2
        '
        Me.lblLine_2.AutoSize = True
        Me.lblLine_2.Location = New System.Drawing.Point(5, 82)
        Me.lblLine_2.Name = "lblLine_2"
        Me.lblLine_2.Size = New System.Drawing.Size(21, 18)
        Me.lblLine_2.TabIndex = 354
        Me.lblLine_2.Text = "2:"
        '
        'lblLine_4
        '
        Me.lblLine_4.AutoSize = True
        Me.lblLine_4.Location = New System.Drawing.Point(5, 122)
        Me.lblLine_4.Name = "lblLine_4"
        Me.lblLine_4.Size = New System.Drawing.Size(21, 18)
        Me.lblLine_4.TabIndex = 343
        Me.lblLine_4.Text = "4:"
        '
        'lblLine_1
        '
        Me.lblLine_1.AutoSize = True
        Me.lblLine_1.Location = New System.Drawing.Point(5, 62)
        Me.lblLine_1.Name = "lblLine_1"
        Me.lblLine_1.Size = New System.Drawing.Size(21, 18)
        Me.lblLine_1.TabIndex = 0
    End Sub

End Class
