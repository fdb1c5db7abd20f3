Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.lblSTPT_N_23.Name = "lblSTPT_N_23"
        Me.lblSTPT_N_23.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_23.TabIndex = 369
        Me.lblSTPT_N_23.Text = "00,00.000"
        Me.lblSTPT_N_23.Visible = False
        '
        'lblSTPT_N_22
        '
        Me.lblSTPT_N_22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_22.Location = New System.Drawing.Point(93, 524)
        Me.lblSTPT_N_22.Name = "lblSTPT_N_22"
        Me.lblSTPT_N_22.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_22.TabIndex = 368
        Me.lblSTPT_N_22.Text = "00,00.000"
        Me.lblSTPT_N_22.Visible = False
        '
        'lblSTPT_N_21
        '
        Me.lblSTPT_N_21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_21.Location = New System.Drawing.Point(93, 500)
        Me.lblSTPT_N_21.Name = "lblSTPT_N_21"
        Me.lblSTPT_N_21.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_21.TabIndex = 367
        Me.lblSTPT_N_21.Text = "00,00.000"
        Me.lblSTPT_N_21.Visible = False
        '
        'lblSTPT_N_20
        '
        Me.lblSTPT_N_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_20.Location = New System.Drawing.Point(93, 476)
        Me.lblSTPT_N_20.Name = "lblSTPT_N_20"
        Me.lblSTPT_N_20.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_20.TabIndex = 366
        Me.lblSTPT_N_20.Text = "00,00.000"
        Me.lblSTPT_N_20.Visible = False
        '
        'lblSTPT_N_19
        '
        Me.lblSTPT_N_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_19.Location = New System.Drawing.Point(93, 452)
        Me.lblSTPT_N_19.Name = "lblSTPT_N_19"
        Me.lblSTPT_N_19.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_19.TabIndex = 365
        Me.lblSTPT_N_19.Text = "00,00.000"
        Me.lblSTPT_N_19.Visible = False
        '
        'lblSTPT_N_18
        '
        Me.lblSTPT_N_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_18.Location = New System.Drawing.Point(93, 428)
        Me.lblSTPT_N_18.Name = "lblSTPT_N_18"
        Me.lblSTPT_N_18.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_18.TabIndex = 364
        Me.lblSTPT_N_18.Text = "00,00.000"
        Me.lblSTPT_N_18.Visible = False
        '
        'lblSTPT_N_17
        '
        Me.lblSTPT_N_17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_17.Location = New System.Drawing.Point(93, 404)
        Me.lblSTPT_N_17.Name = "lblSTPT_N_17"
        Me.lblSTPT_N_17.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_17.TabIndex = 363
        Me.lblSTPT_N_17.Text = "00,00.000"
        Me.lblSTPT_N_17.Visible = False
        '
        'lblSTPT_N_16
        '
        Me.lblSTPT_N_16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_16.Location = New System.Drawing.Point(93, 380)
        Me.lblSTPT_N_16.Name = "lblSTPT_N_16"
        Me.lblSTPT_N_16.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_16.TabIndex = 362
        Me.lblSTPT_N_16.Text = "00,00.000"
        Me.lblSTPT_N_16.Visible = False
        '
        'lblSTPT_N_15
        '
        Me.lblSTPT_N_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_15.Location = New System.Drawing.Point(93, 356)
        Me.lblSTPT_N_15.Name = "lblSTPT_N_15"
        Me.lblSTPT_N_15.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_15.TabIndex = 361
        Me.lblSTPT_N_15.Text = "00,00.000"
        Me.lblSTPT_N_15.Visible = False
        '
        'lblSTPT_N_14
        '
        Me.lblSTPT_N_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_14.Location = New System.Drawing.Point(93, 332)
        Me.lblSTPT_N_14.Name = "lblSTPT_N_14"
        Me.lblSTPT_N_14.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_14.TabIndex = 360
        Me.lblSTPT_N_14.Text = "00,00.000"
        Me.lblSTPT_N_14.Visible = False
        '
        'lblSTPT_N_13
        '
        Me.lblSTPT_N_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_13.Location = New System.Drawing.Point(93, 308)
        Me.lblSTPT_N_13.Name = "lblSTPT_N_13"
        Me.lblSTPT_N_13.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_13.TabIndex = 359
        Me.lblSTPT_N_13.Text = "00,00.000"
        Me.lblSTPT_N_13.Visible = False
        '
        'lblSTPT_N_12
        '
        Me.lblSTPT_N_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_12.Location = New System.Drawing.Point(93, 284)
        Me.lblSTPT_N_12.Name = "lblSTPT_N_12"
        Me.lblSTPT_N_12.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_12.TabIndex = 358
        Me.lblSTPT_N_12.Text = "00,00.000"
        Me.lblSTPT_N_12.Visible = False
        '
        'lblSTPT_N_11
        '
        Me.lblSTPT_N_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_11.Location = New System.Drawing.Point(93, 260)
        Me.lblSTPT_N_11.Name = "lblSTPT_N_11"
        Me.lblSTPT_N_11.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_11.TabIndex = 357
        Me.lblSTPT_N_11.Text = "00,00.000"
        Me.lblSTPT_N_11.Visible = False
        '
        'lblSTPT_N_10
        '
        Me.lblSTPT_N_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_10.Location = New System.Drawing.Point(93, 236)
        Me.lblSTPT_N_10.Name = "lblSTPT_N_10"
        Me.lblSTPT_N_10.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_10.TabIndex = 356
        Me.lblSTPT_N_10.Text = "00,00.000"
        Me.lblSTPT_N_10.Visible = False
        '
        'lblSTPT_N_9
        '
        Me.lblSTPT_N_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_9.Location = New System.Drawing.Point(93, 212)
        Me.lblSTPT_N_9.Name = "lblSTPT_N_9"
        Me.lblSTPT_N_9.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_9.TabIndex = 355
        Me.lblSTPT_N_9.Text = "00,00.000"
        Me.lblSTPT_N_9.Visible = False
        '
        'lblSTPT_N_8
        '
        Me.lblSTPT_N_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_8.Location = New System.Drawing.Point(93, 188)
        Me.lblSTPT_N_8.Name = "lblSTPT_N_8"
        Me.lblSTPT_N_8.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_8.TabIndex = 354
        Me.lblSTPT_N_8.Text = "00,00.000"
        Me.lblSTPT_N_8.Visible = False
        '
        'lblSTPT_N_7
        '
        Me.lblSTPT_N_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_7.Location = New System.Drawing.Point(93, 164)
        Me.lblSTPT_N_7.Name = "lblSTPT_N_7"
        Me.lblSTPT_N_7.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_7.TabIndex = 353
        Me.lblSTPT_N_7.Text = "00,00.000"
        Me.lblSTPT_N_7.Visible = False
        '
        'lblSTPT_N_6
        '
        Me.lblSTPT_N_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_6.Location = New System.Drawing.Point(93, 140)
        Me.lblSTPT_N_6.Name = "lblSTPT_N_6"
        Me.lblSTPT_N_6.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_6.TabIndex = 352
        Me.lblSTPT_N_6.Text = "00,00.000"
        Me.lblSTPT_N_6.Visible = False
        '
        'lblSTPT_N_5
        '
        Me.lblSTPT_N_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_5.Location = New System.Drawing.Point(93, 116)
        Me.lblSTPT_N_5.Name = "lblSTPT_N_5"
        Me.lblSTPT_N_5.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_5.TabIndex = 351
        Me.lblSTPT_N_5.Text = "00,00.000"
        Me.lblSTPT_N_5.Visible = False
        '
        'lblSTPT_N_4
        '
        Me.lblSTPT_N_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_4.Location = New System.Drawing.Point(93, 92)
        Me.lblSTPT_N_4.Name = "lblSTPT_N_4"
        Me.lblSTPT_N_4.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_4.TabIndex = 350
        Me.lblSTPT_N_4.Text = "00,00.000"
        Me.lblSTPT_N_4.Visible = False
        '
        'lblSTPT_N_3
        '
        Me.lblSTPT_N_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_3.Location = New System.Drawing.Point(93, 68)
        Me.lblSTPT_N_3.Name = "lblSTPT_N_3"
        Me.lblSTPT_N_3.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_3.TabIndex = 349
        Me.lblSTPT_N_3.Text = "00,00.000"
        Me.lblSTPT_N_3.Visible = False
        '
        'lblSTPT_N_2
        '
        Me.lblSTPT_N_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_2.Location = New System.Drawing.Point(93, 44)
        Me.lblSTPT_N_2.Name = "lblSTPT_N_2"
        Me.lblSTPT_N_2.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_2.TabIndex = 348
        Me.lblSTPT_N_2.Text = "00,00.000"
        Me.lblSTPT_N_2.Visible = False
        '
        'lblSTPT_N_1
        '
        Me.lblSTPT_N_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_1.Location = New System.Drawing.Point(93, 20)
        Me.lblSTPT_N_1.Name = "lblSTPT_N_1"
        Me.lblSTPT_N_1.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_1.TabIndex = 347
        Me.lblSTPT_N_1.Text = "00,00.000"
        Me.lblSTPT_N_1.Visible = False
        '
        'lblElv_23
        '
        Me.lblElv_23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_23.Location = New System.Drawing.Point(321, 548)
        Me.lblElv_23.Name = "lblElv_23"
        Me.lblElv_23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_23.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_23.TabIndex = 346
        Me.lblElv_23.Text = "00.000"
        Me.lblElv_23.Visible = False
        '
        'lblElv_22
        '
        Me.lblElv_22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_22.Location = New System.Drawing.Point(321, 524)
        Me.lblElv_22.Name = "lblElv_22"
        Me.lblElv_22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_22.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_22.TabIndex = 345
        Me.lblElv_22.Text = "00.000"
        Me.lblElv_22.Visible = False
        '
        'lblElv_21
        '
        Me.lblElv_21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_21.Location = New System.Drawing.Point(321, 500)
        Me.lblElv_21.Name = "lblElv_21"
        Me.lblElv_21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_21.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_21.TabIndex = 344
        Me.lblElv_21.Text = "00.000"
        Me.lblElv_21.Visible = False
        '
        'lblElv_20
        '
        Me.lblElv_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_20.Location = New System.Drawing.Point(321, 476)
        Me.lblElv_20.Name = "lblElv_20"
        Me.lblElv_20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_20.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_20.TabIndex = 343
        Me.lblElv_20.Text = "00.000"
        Me.lblElv_20.Visible = False
        '
        'lblElv_19
        '
        Me.lblElv_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_19.Location = New System.Drawing.Point(321, 452)
        Me.lblElv_19.Name = "lblElv_19"
        Me.lblElv_19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_19.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_19.TabIndex = 342
        Me.lblElv_19.Text = "00.000"
        Me.lblElv_19.Visible = False
        '
        'lblElv_18
        '
        Me.lblElv_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_18.Location = New System.Drawing.Point(321, 428)
        Me.lblElv_18.Name = "lblElv_18"
        Me.lblElv_18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_18.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_18.TabIndex = 341
        Me.lblElv_18.Text = "00.000"
        Me.lblElv_18.Visible = False
        '
        'lblElv_17
        '
        Me.lblElv_17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_17.Location = New System.Drawing.Point(321, 405)
        Me.lblElv_17.Name = "lblElv_17"
        Me.lblElv_17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_17.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_17.TabIndex = 340
        Me.lblElv_17.Text = "00.000"
        Me.lblElv_17.Visible = False
        '
        'lblElv_16
        '
        Me.lblElv_16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_16.Location = New System.Drawing.Point(321, 381)
        Me.lblElv_16.Name = "lblElv_16"
        Me.lblElv_16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_16.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_16.TabIndex = 339
        Me.lblElv_16.Text = "00.000"
        Me.lblElv_16.Visible = False
        '
        'lblElv_15
        '
        Me.lblElv_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_15.Location = New System.Drawing.Point(321, 357)
        Me.lblElv_15.Name = "lblElv_15"
        Me.lblElv_15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_15.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_15.TabIndex = 338
        Me.lblElv_15.Text = "00.000"
        Me.lblElv_15.Visible = False
        '
        'lblElv_14
        '
        Me.lblElv_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_14.Location = New System.Drawing.Point(321, 332)
        Me.lblElv_14.Name = "lblElv_14"
        Me.lblElv_14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_14.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_14.TabIndex = 337
        Me.lblElv_14.Text = "00.000"
        Me.lblElv_14.Visible = False
        '
        'lblElv_13
        '
        Me.lblElv_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_13.Location = New System.Drawing.Point(321, 308)
        Me.lblElv_13.Name = "lblElv_13"
        Me.lblElv_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_13.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_13.TabIndex = 336
        Me.lblElv_13.Text = "00.000"
        Me.lblElv_13.Visible = False
        '
        'lblElv_12
        '
        Me.lblElv_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_12.Location = New System.Drawing.Point(321, 284)
        Me.lblElv_12.Name = "lblElv_12"
        Me.lblElv_12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_12.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_12.TabIndex = 335
        Me.lblElv_12.Text = "00.000"
        Me.lblElv_12.Visible = False
        '
        'lblElv_11
        '
        Me.lblElv_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_11.Location = New System.Drawing.Point(321, 260)
        Me.lblElv_11.Name = "lblElv_11"
        Me.lblElv_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_11.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_11.TabIndex = 334
        Me.lblElv_11.Text = "00.000"
        Me.lblElv_11.Visible = False
        '
        'lblElv_10
        '
        Me.lblElv_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_10.Location = New System.Drawing.Point(321, 236)
        Me.lblElv_10.Name = "lblElv_10"
        Me.lblElv_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_10.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_10.TabIndex = 333
        Me.lblElv_10.Text = "00.000"
        Me.lblElv_10.Visible = False
        '
        'lblElv_9
        '
        Me.lblElv_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_9.Location = New System.Drawing.Point(321, 212)
        Me.lblElv_9.Name = "lblElv_9"
        Me.lblElv_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_9.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_9.TabIndex = 332
        Me.lblElv_9.Text = "00.000"
        Me.lblElv_9.Visible = False
        '
        'lblElv_8
        '
        Me.lblElv_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_8.Location = New System.Drawing.Point(321, 188)
        Me.lblElv_8.Name = "lblElv_8"
        Me.lblElv_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_8.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_8.TabIndex = 331
        Me.lblElv_8.Text = "00.000"
        Me.lblElv_8.Visible = False
        '
        'lblElv_7
        '
        Me.lblElv_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_7.Location = New System.Drawing.Point(321, 164)
        Me.lblElv_7.Name = "lblElv_7"
        Me.lblElv_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_7.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_7.TabIndex = 330
        Me.lblElv_7.Text = "00.000"
        Me.lblElv_7.Visible = False
        '
        'lblElv_6
        '
        Me.lblElv_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_6.Location = New System.Drawing.Point(321, 140)
        Me.lblElv_6.Name = "lblElv_6"
        Me.lblElv_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_6.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_6.TabIndex = 329
        Me.lblElv_6.Text = "00.000"
        Me.lblElv_6.Visible = False
        '
        'lblElv_5
        '
        Me.lblElv_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_5.Location = New System.Drawing.Point(321, 116)
        Me.lblElv_5.Name = "lblElv_5"
        Me.lblElv_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_5.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_5.TabIndex = 328
        Me.lblElv_5.Text = "00.000"
        Me.lblElv_5.Visible = False
        '
        'lblElv_4
        '
        Me.lblElv_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_4.Location = New System.Drawing.Point(321, 92)
        Me.lblElv_4.Name = "lblElv_4"
        Me.lblElv_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_4.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_4.TabIndex = 327
        Me.lblElv_4.Text = "00.000"
        Me.lblElv_4.Visible = False
        '
        'lblElv_3
        '
        Me.lblElv_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_3.Location = New System.Drawing.Point(321, 68)
        Me.lblElv_3.Name = "lblElv_3"
        Me.lblElv_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_3.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_3.TabIndex = 326
        Me.lblElv_3.Text = "00.000"
        Me.lblElv_3.Visible = False
        '
        'lblElv_2
        '
        Me.lblElv_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_2.Location = New System.Drawing.Point(321, 44)
        Me.lblElv_2.Name = "lblElv_2"
        Me.lblElv_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_2.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_2.TabIndex = 325
        Me.lblElv_2.Text = "00.000"
        Me.lblElv_2.Visible = False
        '
        'lblElv_1
        '
        Me.lblElv_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_1.Location = New System.Drawing.Point(321, 20)
        Me.lblElv_1.Name = "lblElv_1"
        Me.lblElv_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_1.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_1.TabIndex = 324
        Me.lblElv_1.Text = "00.000"
        Me.lblElv_1.Visible = False
        '
        'lblSTPT_23
        '
        Me.lblSTPT_23.AutoSize = True
        Me.lblSTPT_23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_23.Location = New System.Drawing.Point(6, 548)
        Me.lblSTPT_23.Name = "lblSTPT_23"
        Me.lblSTPT_23.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_23.TabIndex = 282
        Me.lblSTPT_23.Text = "STPT 23: N"
        '
        'lblSTPT_22
        '
        Me.lblSTPT_22.AutoSize = True
        Me.lblSTPT_22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_22.Location = New System.Drawing.Point(6, 524)
        Me.lblSTPT_22.Name = "lblSTPT_22"
        Me.lblSTPT_22.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_22.TabIndex = 281
        Me.lblSTPT_22.Text = "STPT 22: N"
        '
        'lblSTPT_21
        '
        Me.lblSTPT_21.AutoSize = True
        Me.lblSTPT_21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_21.Location = New System.Drawing.Point(6, 500)
        Me.lblSTPT_21.Name = "lblSTPT_21"
        Me.lblSTPT_21.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_21.TabIndex = 280
        Me.lblSTPT_21.Text = "STPT 21: N"
        '
        'lblSTPT_20
        '
        Me.lblSTPT_20.AutoSize = True
        Me.lblSTPT_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_20.Location = New System.Drawing.Point(6, 476)
        Me.lblSTPT_20.Name = "lblSTPT_20"
        Me.lblSTPT_20.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_20.TabIndex = 279
        Me.lblSTPT_20.Text = "STPT 20: N"
        '
        'lblSTPT_19
        '
        Me.lblSTPT_19.AutoSize = True
        Me.lblSTPT_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_19.Location = New System.Drawing.Point(6, 452)
        Me.lblSTPT_19.Name = "lblSTPT_19"
        Me.lblSTPT_19.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_19.TabIndex = 278
        Me.lblSTPT_19.Text = "STPT 19: N"
        '
        'lblSTPT_18
        '
        Me.lblSTPT_18.AutoSize = True
        Me.lblSTPT_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_18.Location = New System.Drawing.Point(6, 428)
        Me.lblSTPT_18.Name = "lblSTPT_18"
        Me.lblSTPT_18.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_18.TabIndex = 277
        Me.lblSTPT_18.Text = "STPT 18: N"
        '
        'lblSTPT_12
        '
        Me.lblSTPT_12.AutoSize = True
        Me.lblSTPT_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_12.Location = New System.Drawing.Point(6, 284)
        Me.lblSTPT_12.Name = "lblSTPT_12"
        Me.lblSTPT_12.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_12.TabIndex = 276
        Me.lblSTPT_12.Text = "STPT 12: N"
        '
        'lblSTPT_17
        '
        Me.lblSTPT_17.AutoSize = True
        Me.lblSTPT_17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_17.Location = New System.Drawing.Point(6, 404)
        Me.lblSTPT_17.Name = "lblSTPT_17"
        Me.lblSTPT_17.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_17.TabIndex = 275
        Me.lblSTPT_17.Text = "STPT 17: N"
        '
        'lblSTPT_16
        '
        Me.lblSTPT_16.AutoSize = True
        Me.lblSTPT_16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_16.Location = New System.Drawing.Point(6, 380)
        Me.lblSTPT_16.Name = "lblSTPT_16"
        Me.lblSTPT_16.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_16.TabIndex = 274
        Me.lblSTPT_16.Text = "STPT 16: N"
        '
        'lblSTPT_15
        '
        Me.lblSTPT_15.AutoSize = True
        Me.lblSTPT_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_15.Location = New System.Drawing.Point(6, 356)
        Me.lblSTPT_15.Name = "lblSTPT_15"
        Me.lblSTPT_15.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_15.TabIndex = 273
        Me.lblSTPT_15.Text = "STPT 15: N"
        '
        'lblSTPT_14
        '
        Me.lblSTPT_14.AutoSize = True
        Me.lblSTPT_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_14.Location = New System.Drawing.Point(6, 332)
        Me.lblSTPT_14.Name = "lblSTPT_14"
        Me.lblSTPT_14.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_14.TabIndex = 272
        Me.lblSTPT_14.Text = "STPT 14: N"
        '
        'lblSTPT_13
        '
        Me.lblSTPT_13.AutoSize = True
        Me.lblSTPT_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_13.Location = New System.Drawing.Point(6, 308)
        Me.lblSTPT_13.Name = "lblSTPT_13"
        Me.lblSTPT_13.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_13.TabIndex = 271
        Me.lblSTPT_13.Text = "STPT 13: N"
        '
        'lblSTPT_11
        '
        Me.lblSTPT_11.AutoSize = True
        Me.lblSTPT_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_11.Location = New System.Drawing.Point(6, 260)
        Me.lblSTPT_11.Name = "lblSTPT_11"
        Me.lblSTPT_11.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_11.TabIndex = 256
        Me.lblSTPT_11.Text = "STPT 11: N"
        '
        'lblSTPT_10
        '
        Me.lblSTPT_10.AutoSize = True
        Me.lblSTPT_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_10.Location = New System.Drawing.Point(6, 236)
        Me.lblSTPT_10.Name = "lblSTPT_10"
        Me.lblSTPT_10.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_10.TabIndex = 249
        Me.lblSTPT_10.Text = "STPT 10: N"
        '
        'lblSTPT_9
        '
        Me.lblSTPT_9.AutoSize = True
        Me.lblSTPT_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_9.Location = New System.Drawing.Point(6, 212)
        Me.lblSTPT_9.Name = "lblSTPT_9"
        Me.lblSTPT_9.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_9.TabIndex = 242
        Me.lblSTPT_9.Tag = " "
        Me.lblSTPT_9.Text = "STPT   9: N"
        '
        'lblSTPT_8
        '
        Me.lblSTPT_8.AutoSize = True
        Me.lblSTPT_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_8.Location = New System.Drawing.Point(6, 188)
        Me.lblSTPT_8.Name = "lblSTPT_8"
        Me.lblSTPT_8.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_8.TabIndex = 235
        Me.lblSTPT_8.Text = "STPT   8: N"
        '
        'lblSTPT_7
        '
        Me.lblSTPT_7.AutoSize = True
        Me.lblSTPT_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_7.Location = New System.Drawing.Point(6, 164)
        Me.lblSTPT_7.Name = "lblSTPT_7"
        Me.lblSTPT_7.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_7.TabIndex = 228
        Me.lblSTPT_7.Text = "STPT   7: N"
        '
        'lblSTPT_6
        '
        Me.lblSTPT_6.AutoSize = True
        Me.lblSTPT_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_6.Location = New System.Drawing.Point(6, 140)
        Me.lblSTPT_6.Name = "lblSTPT_6"
        Me.lblSTPT_6.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_6.TabIndex = 221
        Me.lblSTPT_6.Text = "STPT   6: N"
        '
        'lblSTPT_5
        '
        Me.lblSTPT_5.AutoSize = True
        Me.lblSTPT_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_5.Location = New System.Drawing.Point(6, 116)
        Me.lblSTPT_5.Name = "lblSTPT_5"
        Me.lblSTPT_5.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_5.TabIndex = 214
        Me.lblSTPT_5.Text = "STPT   5: N"
        '
        'lblSTPT_4
        '
        Me.lblSTPT_4.AutoSize = True
        Me.lblSTPT_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_4.Location = New System.Drawing.Point(6, 92)
        Me.lblSTPT_4.Name = "lblSTPT_4"
        Me.lblSTPT_4.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_4.TabIndex = 207
        Me.lblSTPT_4.Text = "STPT   4: N"
        '
        'lblSTPT_3
        '
        Me.lblSTPT_3.AutoSize = True
        Me.lblSTPT_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_3.Location = New System.Drawing.Point(6, 68)
        Me.lblSTPT_3.Name = "lblSTPT_3"
        Me.lblSTPT_3.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_3.TabIndex = 200
        Me.lblSTPT_3.Text = "STPT   3: N"
        '
        'lblSTPT_2
        '
        Me.lblSTPT_2.AutoSize = True
        Me.lblSTPT_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_2.Location = New System.Drawing.Point(6, 44)
        Me.lblSTPT_2.Name = "lblSTPT_2"
        Me.lblSTPT_2.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_2.TabIndex = 189
        Me.lblSTPT_2.Text = "STPT   2: N"
        '
        'lblSTPT_1
        '
        Me.lblSTPT_1.AutoSize = True
        Me.lblSTPT_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_1.Location = New System.Drawing.Point(6, 20)
        Me.lblSTPT_1.Name = "lblSTPT_1"
        Me.lblSTPT_1.Size = New System.Drawing.Size(88, 18)
        Me.lblSTPT_1.TabIndex = 178
        Me.lblSTPT_1.Text = "STPT   1: N"
        '
        'lblSTPT_E_24
        '
        Me.lblSTPT_E_24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_24.Location = New System.Drawing.Point(198, 572)
        Me.lblSTPT_E_24.Name = "lblSTPT_E_24"
        Me.lblSTPT_E_24.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_24.TabIndex = 394
        Me.lblSTPT_E_24.Text = "000,00.000"
        Me.lblSTPT_E_24.Visible = False
        '
        'lblE_24
        '
        Me.lblE_24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_24.Location = New System.Drawing.Point(173, 572)
        Me.lblE_24.Name = "lblE_24"
        Me.lblE_24.Size = New System.Drawing.Size(28, 20)
        Me.lblE_24.TabIndex = 370
        Me.lblE_24.Text = "- E"
        '
        'lblSTPT_N_24
        '
        Me.lblSTPT_N_24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_24.Location = New System.Drawing.Point(93, 572)
        Me.lblSTPT_N_24.Name = "lblSTPT_N_24"
        Me.lblSTPT_N_24.Size = New System.Drawing.Size(80, 20)
        Me.lblSTPT_N_24.TabIndex = 257
        Me.lblSTPT_N_24.Text = "00,00.000"
        Me.lblSTPT_N_24.Visible = False
        '
        'lblStptTarget_1
        '
        Me.lblStptTarget_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_1.Location = New System.Drawing.Point(523, 20)
        Me.lblStptTarget_1.Name = "lblStptTarget_1"
        Me.lblStptTarget_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_1.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_1.TabIndex = 466
        Me.lblStptTarget_1.Text = "8888888888888"
        Me.lblStptTarget_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_1.Visible = False
        '
        'lblStptTarget_24
        '
        Me.lblStptTarget_24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_24.Location = New System.Drawing.Point(523, 572)
        Me.lblStptTarget_24.Name = "lblStptTarget_24"
        Me.lblStptTarget_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_24.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_24.TabIndex = 489
        Me.lblStptTarget_24.Text = "8888888888888"
        Me.lblStptTarget_24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_24.Visible = False
        '
        'lblStptTarget_23
        '
        Me.lblStptTarget_23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_23.Location = New System.Drawing.Point(523, 548)
        Me.lblStptTarget_23.Name = "lblStptTarget_23"
        Me.lblStptTarget_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_23.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_23.TabIndex = 488
        Me.lblStptTarget_23.Text = "8888888888888"
        Me.lblStptTarget_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_23.Visible = False
        '
        'lblStptTarget_22
        '
        Me.lblStptTarget_22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_22.Location = New System.Drawing.Point(523, 524)
        Me.lblStptTarget_22.Name = "lblStptTarget_22"
        Me.lblStptTarget_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_22.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_22.TabIndex = 487
        Me.lblStptTarget_22.Text = "8888888888888"
        Me.lblStptTarget_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_22.Visible = False
        '
        'lblStptTarget_21
        '
        Me.lblStptTarget_21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_21.Location = New System.Drawing.Point(523, 499)
        Me.lblStptTarget_21.Name = "lblStptTarget_21"
        Me.lblStptTarget_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_21.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_21.TabIndex = 486
        Me.lblStptTarget_21.Text = "8888888888888"
        Me.lblStptTarget_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_21.Visible = False
        '
        'lblStptTarget_20
        '
        Me.lblStptTarget_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_20.Location = New System.Drawing.Point(523, 476)
        Me.lblStptTarget_20.Name = "lblStptTarget_20"
        Me.lblStptTarget_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_20.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_20.TabIndex = 485
        Me.lblStptTarget_20.Text = "8888888888888"
        Me.lblStptTarget_20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_20.Visible = False
        '
        'lblStptTarget_19
        '
        Me.lblStptTarget_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_19.Location = New System.Drawing.Point(523, 452)
        Me.lblStptTarget_19.Name = "lblStptTarget_19"
        Me.lblStptTarget_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_19.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_19.TabIndex = 484
        Me.lblStptTarget_19.Text = "8888888888888"
        Me.lblStptTarget_19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_19.Visible = False
        '
        'lblStptTarget_18
        '
        Me.lblStptTarget_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_18.Location = New System.Drawing.Point(523, 428)
        Me.lblStptTarget_18.Name = "lblStptTarget_18"
        Me.lblStptTarget_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_18.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_18.TabIndex = 483
        Me.lblStptTarget_18.Text = "8888888888888"
        Me.lblStptTarget_18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_18.Visible = False
        '
        'lblStptTarget_17
        '
        Me.lblStptTarget_17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_17.Location = New System.Drawing.Point(523, 404)
        Me.lblStptTarget_17.Name = "lblStptTarget_17"
        Me.lblStptTarget_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_17.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_17.TabIndex = 482
        Me.lblStptTarget_17.Text = "8888888888888"
        Me.lblStptTarget_17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_17.Visible = False
        '
        'lblStptTarget_16
        '
        Me.lblStptTarget_16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_16.Location = New System.Drawing.Point(523, 380)
        Me.lblStptTarget_16.Name = "lblStptTarget_16"
        Me.lblStptTarget_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_16.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_16.TabIndex = 481
        Me.lblStptTarget_16.Text = "8888888888888"
        Me.lblStptTarget_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_16.Visible = False
        '
        'lblStptTarget_15
        '
        Me.lblStptTarget_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_15.Location = New System.Drawing.Point(523, 356)
        Me.lblStptTarget_15.Name = "lblStptTarget_15"
        Me.lblStptTarget_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_15.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_15.TabIndex = 480
        Me.lblStptTarget_15.Text = "8888888888888"
        Me.lblStptTarget_15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_15.Visible = False
        '
        'lblStptTarget_14
        '
        Me.lblStptTarget_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_14.Location = New System.Drawing.Point(523, 332)
        Me.lblStptTarget_14.Name = "lblStptTarget_14"
        Me.lblStptTarget_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_14.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_14.TabIndex = 479
        Me.lblStptTarget_14.Text = "8888888888888"
        Me.lblStptTarget_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_14.Visible = False
        '
        'lblStptTarget_13
        '
        Me.lblStptTarget_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_13.Location = New System.Drawing.Point(523, 308)
        Me.lblStptTarget_13.Name = "lblStptTarget_13"
        Me.lblStptTarget_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_13.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_13.TabIndex = 478
        Me.lblStptTarget_13.Text = "8888888888888"
        Me.lblStptTarget_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_13.Visible = False
        '
        'lblStptTarget_12
        '
        Me.lblStptTarget_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_12.Location = New System.Drawing.Point(523, 284)
        Me.lblStptTarget_12.Name = "lblStptTarget_12"
        Me.lblStptTarget_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_12.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_12.TabIndex = 477
        Me.lblStptTarget_12.Text = "8888888888888"
        Me.lblStptTarget_12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_12.Visible = False
        '
        'lblStptTarget_11
        '
        Me.lblStptTarget_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_11.Location = New System.Drawing.Point(523, 260)
        Me.lblStptTarget_11.Name = "lblStptTarget_11"
        Me.lblStptTarget_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_11.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_11.TabIndex = 476
        Me.lblStptTarget_11.Text = "8888888888888"
        Me.lblStptTarget_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_11.Visible = False
        '
        'lblStptTarget_10
        '
        Me.lblStptTarget_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_10.Location = New System.Drawing.Point(523, 236)
        Me.lblStptTarget_10.Name = "lblStptTarget_10"
        Me.lblStptTarget_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_10.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_10.TabIndex = 475
        Me.lblStptTarget_10.Text = "8888888888888"
        Me.lblStptTarget_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_10.Visible = False
        '
        'lblStptTarget_9
        '
        Me.lblStptTarget_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_9.Location = New System.Drawing.Point(523, 212)
        Me.lblStptTarget_9.Name = "lblStptTarget_9"
        Me.lblStptTarget_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_9.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_9.TabIndex = 474
        Me.lblStptTarget_9.Text = "8888888888888"
        Me.lblStptTarget_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_9.Visible = False
        '
        'lblStptTarget_8
        '
        Me.lblStptTarget_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_8.Location = New System.Drawing.Point(523, 188)
        Me.lblStptTarget_8.Name = "lblStptTarget_8"
        Me.lblStptTarget_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_8.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_8.TabIndex = 473
        Me.lblStptTarget_8.Text = "8888888888888"
        Me.lblStptTarget_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_8.Visible = False
        '
        'lblStptTarget_7
        '
        Me.lblStptTarget_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_7.Location = New System.Drawing.Point(523, 164)
        Me.lblStptTarget_7.Name = "lblStptTarget_7"
        Me.lblStptTarget_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_7.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_7.TabIndex = 472
        Me.lblStptTarget_7.Text = "8888888888888"
        Me.lblStptTarget_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_7.Visible = False
        '
        'lblStptTarget_6
        '
        Me.lblStptTarget_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_6.Location = New System.Drawing.Point(523, 140)
        Me.lblStptTarget_6.Name = "lblStptTarget_6"
        Me.lblStptTarget_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_6.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_6.TabIndex = 471
        Me.lblStptTarget_6.Text = "8888888888888"
        Me.lblStptTarget_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_6.Visible = False
        '
        'lblStptTarget_5
        '
        Me.lblStptTarget_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_5.Location = New System.Drawing.Point(523, 116)
        Me.lblStptTarget_5.Name = "lblStptTarget_5"
        Me.lblStptTarget_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_5.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_5.TabIndex = 470
        Me.lblStptTarget_5.Text = "8888888888888"
        Me.lblStptTarget_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_5.Visible = False
        '
        'lblStptTarget_4
        '
        Me.lblStptTarget_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_4.Location = New System.Drawing.Point(523, 92)
        Me.lblStptTarget_4.Name = "lblStptTarget_4"
        Me.lblStptTarget_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_4.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_4.TabIndex = 469
        Me.lblStptTarget_4.Text = "8888888888888"
        Me.lblStptTarget_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_4.Visible = False
        '
        'lblStptTarget_3
        '
        Me.lblStptTarget_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_3.Location = New System.Drawing.Point(523, 69)
        Me.lblStptTarget_3.Name = "lblStptTarget_3"
        Me.lblStptTarget_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_3.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_3.TabIndex = 468
        Me.lblStptTarget_3.Text = "8888888888888"
        Me.lblStptTarget_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_3.Visible = False
        '
        'lblStptTarget_2
        '
        Me.lblStptTarget_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStptTarget_2.Location = New System.Drawing.Point(523, 44)
        Me.lblStptTarget_2.Name = "lblStptTarget_2"
        Me.lblStptTarget_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStptTarget_2.Size = New System.Drawing.Size(130, 20)
        Me.lblStptTarget_2.TabIndex = 467
        Me.lblStptTarget_2.Text = "8888888888888"
        Me.lblStptTarget_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStptTarget_2.Visible = False
        '
        'tabTargets
        '
        Me.tabTargets.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabTargets.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabTargets.Controls.Add(Me.txtTargetList)
        Me.tabTargets.Controls.Add(Me.btnSaveList)
        Me.tabTargets.Controls.Add(Me.grpInfo)
        Me.tabTargets.Controls.Add(Me.grpTGTControl)
        Me.tabTargets.Controls.Add(Me.dgvTargets)
        Me.tabTargets.Location = New System.Drawing.Point(4, 34)
        Me.tabTargets.Name = "tabTargets"
        Me.tabTargets.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTargets.Size = New System.Drawing.Size(1242, 637)
        Me.tabTargets.TabIndex = 10
        Me.tabTargets.Text = "Targets"
        '
        'txtTargetList
        '
        Me.txtTargetList.Location = New System.Drawing.Point(20, 554)
        Me.txtTargetList.Name = "txtTargetList"
        Me.txtTargetList.Size = New System.Drawing.Size(293, 26)
        Me.txtTargetList.TabIndex = 469
        Me.txtTargetList.Text = "TargetList"
        '
        'btnSaveList
        '
        Me.btnSaveList.Location = New System.Drawing.Point(158, 586)
        Me.btnSaveList.Name = "btnSaveList"
        Me.btnSaveList.Size = New System.Drawing.Size(155, 30)
        Me.btnSaveList.TabIndex = 468
        Me.btnSaveList.Text = "Save List as jpg"
        Me.btnSaveList.UseVisualStyleBackColor = True
        '
        'grpInfo
        '
        Me.grpInfo.Controls.Add(Me.lblExplainTarget)
        Me.grpInfo.ForeColor = System.Drawing.Color.White
        Me.grpInfo.Location = New System.Drawing.Point(20, 420)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(266, 63)
        Me.grpInfo.TabIndex = 467
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Info"
        '
        'lblExplainTarget
        '
        Me.lblExplainTarget.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExplainTarget.Location = New System.Drawing.Point(3, 22)
        Me.lblExplainTarget.Name = "lblExplainTarget"
        Me.lblExplainTarget.Size = New System.Drawing.Size(260, 34)
        Me.lblExplainTarget.TabIndex = 0
        Me.lblExplainTarget.Text = "Use left or right mouse double click to change the selected target."
        '
        'grpTGTControl
        '
        Me.grpTGTControl.Controls.Add(Me.btnCopyTgtCtoM)
        Me.grpTGTControl.Controls.Add(Me.btnTgtInfo)
        Me.grpTGTControl.Controls.Add(Me.grpBackupTargets)
        Me.grpTGTControl.Controls.Add(Me.btnCopyTgtMtoC)
        Me.grpTGTControl.Controls.Add(Me.btnClearTgt)
        Me.grpTGTControl.Controls.Add(Me.lblTGTCamp_TE)
        Me.grpTGTControl.Controls.Add(Me.btnTgtCampaign)
        Me.grpTGTControl.Controls.Add(Me.btnSaveDtcTgt)
        Me.grpTGTControl.Controls.Add(Me.btnTgtTE)
        Me.grpTGTControl.Controls.Add(Me.lblTgtCallsignName)
        Me.grpTGTControl.Controls.Add(Me.lblTgtMissionName)
        Me.grpTGTControl.Controls.Add(Me.pnlTgtCallsignGreen)
        Me.grpTGTControl.Controls.Add(Me.pnlTgtCallsignRed)
        Me.grpTGTControl.Controls.Add(Me.pnlTgtMissionGreen)
        Me.grpTGTControl.Controls.Add(Me.pnlTgtMissionRed)
        Me.grpTGTControl.Location = New System.Drawing.Point(20, 4)
        Me.grpTGTControl.Name = "grpTGTControl"
        Me.grpTGTControl.Size = New System.Drawing.Size(266, 410)
        Me.grpTGTControl.TabIndex = 466
        Me.grpTGTControl.TabStop = False
        '
        'btnCopyTgtCtoM
        '
        Me.btnCopyTgtCtoM.BackColor = System.Drawing.Color.Silver
        Me.btnCopyTgtCtoM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyTgtCtoM.ForeColor = System.Drawing.Color.Black
        Me.btnCopyTgtCtoM.Location = New System.Drawing.Point(11, 208)
        Me.btnCopyTgtCtoM.Name = "btnCopyTgtCtoM"
        Me.btnCopyTgtCtoM.Size = New System.Drawing.Size(245, 30)
        Me.btnCopyTgtCtoM.TabIndex = 488
        Me.btnCopyTgtCtoM.Text = "Copy Callsign.ini to Mission.ini"
        Me.btnCopyTgtCtoM.UseVisualStyleBackColor = False
        '
        'btnTgtInfo
        '
        Me.btnTgtInfo.Location = New System.Drawing.Point(230, 55)
        Me.btnTgtInfo.Name = "btnTgtInfo"
        Me.btnTgtInfo.Size = New System.Drawing.Size(26, 26)
        Me.btnTgtInfo.TabIndex = 487
        Me.btnTgtInfo.Text = "?"
        Me.btnTgtInfo.UseVisualStyleBackColor = True
        '
        'grpBackupTargets
        '
        Me.grpBackupTargets.BackColor = System.Drawing.Color.Transparent
        Me.grpBackupTargets.Controls.Add(Me.btnLoad_Target)
        Me.grpBackupTargets.Controls.Add(Me.btnSave_Target)
        Me.grpBackupTargets.ForeColor = System.Drawing.Color.White
        Me.grpBackupTargets.Location = New System.Drawing.Point(10, 338)
        Me.grpBackupTargets.Name = "grpBackupTargets"
        Me.grpBackupTargets.Size = New System.Drawing.Size(246, 61)
        Me.grpBackupTargets.TabIndex = 486
        Me.grpBackupTargets.TabStop = False
        Me.grpBackupTargets.Text = "Backup Targets"
        '
        'btnLoad_Target
        '
        Me.btnLoad_Target.BackColor = System.Drawing.Color.Silver
        Me.btnLoad_Target.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoad_Target.ForeColor = System.Drawing.Color.Black
        Me.btnLoad_Target.Location = New System.Drawing.Point(19, 23)
        Me.btnLoad_Target.Name = "btnLoad_Target"
        Me.btnLoad_Target.Size = New System.Drawing.Size(95, 30)
        Me.btnLoad_Target.TabIndex = 450
        Me.btnLoad_Target.Text = "Load"
        Me.btnLoad_Target.UseVisualStyleBackColor = False
        '
        'btnSave_Target
        '
        Me.btnSave_Target.BackColor = System.Drawing.Color.Silver
        Me.btnSave_Target.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave_Target.ForeColor = System.Drawing.Color.Black
        Me.btnSave_Target.Location = New System.Drawing.Point(124, 23)
        Me.btnSave_Target.Name = "btnSave_Target"
        Me.btnSave_Target.Size = New System.Drawing.Size(95, 30)
        Me.btnSave_Target.TabIndex = 449
        Me.btnSave_Target.Text = "Backup"
        Me.btnSave_Target.UseVisualStyleBackColor = False
        '
        'btnCopyTgtMtoC
        '
        Me.btnCopyTgtMtoC.BackColor = System.Drawing.Color.Silver
        Me.btnCopyTgtMtoC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyTgtMtoC.ForeColor = System.Drawing.Color.Black
        Me.btnCopyTgtMtoC.Location = New System.Drawing.Point(11, 172)
        Me.btnCopyTgtMtoC.Name = "btnCopyTgtMtoC"
        Me.btnCopyTgtMtoC.Size = New System.Drawing.Size(245, 30)
        Me.btnCopyTgtMtoC.TabIndex = 485
        Me.btnCopyTgtMtoC.Text = "Copy Mission.ini to Callsign.ini"
        Me.btnCopyTgtMtoC.UseVisualStyleBackColor = False
        '
        'btnClearTgt
        '
        Me.btnClearTgt.BackColor = System.Drawing.Color.Silver
        Me.btnClearTgt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearTgt.ForeColor = System.Drawing.Color.Black
        Me.btnClearTgt.Location = New System.Drawing.Point(11, 244)
        Me.btnClearTgt.Name = "btnClearTgt"
        Me.btnClearTgt.Size = New System.Drawing.Size(245, 30)
        Me.btnClearTgt.TabIndex = 484
        Me.btnClearTgt.Text = "Clear All Targets"
        Me.btnClearTgt.UseVisualStyleBackColor = False
        '
        'lblTGTCamp_TE
        '
        Me.lblTGTCamp_TE.BackColor = System.Drawing.Color.Transparent
        Me.lblTGTCamp_TE.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTGTCamp_TE.ForeColor = System.Drawing.Color.White
        Me.lblTGTCamp_TE.Location = New System.Drawing.Point(11, 12)
        Me.lblTGTCamp_TE.Name = "lblTGTCamp_TE"
        Me.lblTGTCamp_TE.Size = New System.Drawing.Size(250, 32)
        Me.lblTGTCamp_TE.TabIndex = 446
        Me.lblTGTCamp_TE.Text = "Campaign coordinates"
        Me.lblTGTCamp_TE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTgtCampaign
        '
        Me.btnTgtCampaign.BackColor = System.Drawing.Color.Silver
        Me.btnTgtCampaign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTgtCampaign.ForeColor = System.Drawing.Color.Black
        Me.btnTgtCampaign.Location = New System.Drawing.Point(11, 53)
        Me.btnTgtCampaign.Name = "btnTgtCampaign"
        Me.btnTgtCampaign.Size = New System.Drawing.Size(95, 30)
        Me.btnTgtCampaign.TabIndex = 444
        Me.btnTgtCampaign.Text = "Callsign"
        Me.btnTgtCampaign.UseVisualStyleBackColor = False
        '
        'btnSaveDtcTgt
        '
        Me.btnSaveDtcTgt.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcTgt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcTgt.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDtcTgt.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcTgt.Location = New System.Drawing.Point(11, 280)
        Me.btnSaveDtcTgt.Name = "btnSaveDtcTgt"
    End Sub
End Class
