Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        'lblAction20
        '
        Me.lblAction20.Size = New System.Drawing.Size(130, 20)
        Me.lblAction20.TabIndex = 462
        Me.lblAction20.Text = "8888888888888"
        Me.lblAction20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction20.Visible = False
        '
        'lblAction19
        '
        Me.lblAction19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction19.Location = New System.Drawing.Point(387, 452)
        Me.lblAction19.Name = "lblAction19"
        Me.lblAction19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction19.Size = New System.Drawing.Size(130, 20)
        Me.lblAction19.TabIndex = 461
        Me.lblAction19.Text = "8888888888888"
        Me.lblAction19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction19.Visible = False
        '
        'lblAction18
        '
        Me.lblAction18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction18.Location = New System.Drawing.Point(387, 428)
        Me.lblAction18.Name = "lblAction18"
        Me.lblAction18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction18.Size = New System.Drawing.Size(130, 20)
        Me.lblAction18.TabIndex = 460
        Me.lblAction18.Text = "8888888888888"
        Me.lblAction18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction18.Visible = False
        '
        'lblAction17
        '
        Me.lblAction17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction17.Location = New System.Drawing.Point(387, 404)
        Me.lblAction17.Name = "lblAction17"
        Me.lblAction17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction17.Size = New System.Drawing.Size(130, 20)
        Me.lblAction17.TabIndex = 459
        Me.lblAction17.Text = "8888888888888"
        Me.lblAction17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction17.Visible = False
        '
        'lblAction16
        '
        Me.lblAction16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction16.Location = New System.Drawing.Point(387, 380)
        Me.lblAction16.Name = "lblAction16"
        Me.lblAction16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction16.Size = New System.Drawing.Size(130, 20)
        Me.lblAction16.TabIndex = 458
        Me.lblAction16.Text = "8888888888888"
        Me.lblAction16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction16.Visible = False
        '
        'lblAction15
        '
        Me.lblAction15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction15.Location = New System.Drawing.Point(387, 356)
        Me.lblAction15.Name = "lblAction15"
        Me.lblAction15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction15.Size = New System.Drawing.Size(130, 20)
        Me.lblAction15.TabIndex = 457
        Me.lblAction15.Text = "8888888888888"
        Me.lblAction15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction15.Visible = False
        '
        'lblAction14
        '
        Me.lblAction14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction14.Location = New System.Drawing.Point(387, 332)
        Me.lblAction14.Name = "lblAction14"
        Me.lblAction14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction14.Size = New System.Drawing.Size(130, 20)
        Me.lblAction14.TabIndex = 456
        Me.lblAction14.Text = "8888888888888"
        Me.lblAction14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction14.Visible = False
        '
        'lblAction13
        '
        Me.lblAction13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction13.Location = New System.Drawing.Point(387, 308)
        Me.lblAction13.Name = "lblAction13"
        Me.lblAction13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction13.Size = New System.Drawing.Size(130, 20)
        Me.lblAction13.TabIndex = 455
        Me.lblAction13.Text = "8888888888888"
        Me.lblAction13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction13.Visible = False
        '
        'lblAction12
        '
        Me.lblAction12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction12.Location = New System.Drawing.Point(387, 284)
        Me.lblAction12.Name = "lblAction12"
        Me.lblAction12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction12.Size = New System.Drawing.Size(130, 20)
        Me.lblAction12.TabIndex = 454
        Me.lblAction12.Text = "8888888888888"
        Me.lblAction12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction12.Visible = False
        '
        'lblAction11
        '
        Me.lblAction11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction11.Location = New System.Drawing.Point(387, 260)
        Me.lblAction11.Name = "lblAction11"
        Me.lblAction11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction11.Size = New System.Drawing.Size(130, 20)
        Me.lblAction11.TabIndex = 453
        Me.lblAction11.Text = "8888888888888"
        Me.lblAction11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction11.Visible = False
        '
        'lblAction10
        '
        Me.lblAction10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction10.Location = New System.Drawing.Point(387, 236)
        Me.lblAction10.Name = "lblAction10"
        Me.lblAction10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction10.Size = New System.Drawing.Size(130, 20)
        Me.lblAction10.TabIndex = 452
        Me.lblAction10.Text = "8888888888888"
        Me.lblAction10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction10.Visible = False
        '
        'lblAction9
        '
        Me.lblAction9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction9.Location = New System.Drawing.Point(387, 212)
        Me.lblAction9.Name = "lblAction9"
        Me.lblAction9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction9.Size = New System.Drawing.Size(130, 20)
        Me.lblAction9.TabIndex = 451
        Me.lblAction9.Text = "8888888888888"
        Me.lblAction9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction9.Visible = False
        '
        'lblAction8
        '
        Me.lblAction8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction8.Location = New System.Drawing.Point(387, 188)
        Me.lblAction8.Name = "lblAction8"
        Me.lblAction8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction8.Size = New System.Drawing.Size(130, 20)
        Me.lblAction8.TabIndex = 450
        Me.lblAction8.Text = "8888888888888"
        Me.lblAction8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction8.Visible = False
        '
        'lblAction7
        '
        Me.lblAction7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction7.Location = New System.Drawing.Point(387, 164)
        Me.lblAction7.Name = "lblAction7"
        Me.lblAction7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction7.Size = New System.Drawing.Size(130, 20)
        Me.lblAction7.TabIndex = 449
        Me.lblAction7.Text = "8888888888888"
        Me.lblAction7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction7.Visible = False
        '
        'lblAction6
        '
        Me.lblAction6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction6.Location = New System.Drawing.Point(387, 140)
        Me.lblAction6.Name = "lblAction6"
        Me.lblAction6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction6.Size = New System.Drawing.Size(130, 20)
        Me.lblAction6.TabIndex = 448
        Me.lblAction6.Text = "8888888888888"
        Me.lblAction6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction6.Visible = False
        '
        'lblAction5
        '
        Me.lblAction5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction5.Location = New System.Drawing.Point(387, 116)
        Me.lblAction5.Name = "lblAction5"
        Me.lblAction5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction5.Size = New System.Drawing.Size(130, 20)
        Me.lblAction5.TabIndex = 447
        Me.lblAction5.Text = "8888888888888"
        Me.lblAction5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction5.Visible = False
        '
        'lblAction4
        '
        Me.lblAction4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction4.Location = New System.Drawing.Point(387, 92)
        Me.lblAction4.Name = "lblAction4"
        Me.lblAction4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction4.Size = New System.Drawing.Size(130, 20)
        Me.lblAction4.TabIndex = 446
        Me.lblAction4.Text = "8888888888888"
        Me.lblAction4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction4.Visible = False
        '
        'lblAction3
        '
        Me.lblAction3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction3.Location = New System.Drawing.Point(387, 68)
        Me.lblAction3.Name = "lblAction3"
        Me.lblAction3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction3.Size = New System.Drawing.Size(130, 20)
        Me.lblAction3.TabIndex = 445
        Me.lblAction3.Text = "8888888888888"
        Me.lblAction3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction3.Visible = False
        '
        'lblAction2
        '
        Me.lblAction2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction2.Location = New System.Drawing.Point(387, 44)
        Me.lblAction2.Name = "lblAction2"
        Me.lblAction2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction2.Size = New System.Drawing.Size(130, 20)
        Me.lblAction2.TabIndex = 444
        Me.lblAction2.Text = "8888888888888"
        Me.lblAction2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction2.Visible = False
        '
        'lblAction1
        '
        Me.lblAction1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction1.Location = New System.Drawing.Point(387, 20)
        Me.lblAction1.Name = "lblAction1"
        Me.lblAction1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction1.Size = New System.Drawing.Size(130, 20)
        Me.lblAction1.TabIndex = 443
        Me.lblAction1.Text = "8888888888888"
        Me.lblAction1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction1.Visible = False
        '
        'btnChange_24
        '
        Me.btnChange_24.BackColor = System.Drawing.Color.Silver
        Me.btnChange_24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_24.ForeColor = System.Drawing.Color.Black
        Me.btnChange_24.Location = New System.Drawing.Point(584, 569)
        Me.btnChange_24.Name = "btnChange_24"
        Me.btnChange_24.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_24.TabIndex = 322
        Me.btnChange_24.Text = "Change 24"
        Me.btnChange_24.UseVisualStyleBackColor = False
        '
        'btnChange_23
        '
        Me.btnChange_23.BackColor = System.Drawing.Color.Silver
        Me.btnChange_23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_23.ForeColor = System.Drawing.Color.Black
        Me.btnChange_23.Location = New System.Drawing.Point(584, 545)
        Me.btnChange_23.Name = "btnChange_23"
        Me.btnChange_23.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_23.TabIndex = 321
        Me.btnChange_23.Text = "Change 23"
        Me.btnChange_23.UseVisualStyleBackColor = False
        '
        'btnChange_22
        '
        Me.btnChange_22.BackColor = System.Drawing.Color.Silver
        Me.btnChange_22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_22.ForeColor = System.Drawing.Color.Black
        Me.btnChange_22.Location = New System.Drawing.Point(584, 521)
        Me.btnChange_22.Name = "btnChange_22"
        Me.btnChange_22.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_22.TabIndex = 320
        Me.btnChange_22.Text = "Change 22"
        Me.btnChange_22.UseVisualStyleBackColor = False
        '
        'btnChange_21
        '
        Me.btnChange_21.BackColor = System.Drawing.Color.Silver
        Me.btnChange_21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_21.ForeColor = System.Drawing.Color.Black
        Me.btnChange_21.Location = New System.Drawing.Point(584, 497)
        Me.btnChange_21.Name = "btnChange_21"
        Me.btnChange_21.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_21.TabIndex = 319
        Me.btnChange_21.Text = "Change 21"
        Me.btnChange_21.UseVisualStyleBackColor = False
        '
        'btnChange_20
        '
        Me.btnChange_20.BackColor = System.Drawing.Color.Silver
        Me.btnChange_20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_20.ForeColor = System.Drawing.Color.Black
        Me.btnChange_20.Location = New System.Drawing.Point(584, 473)
        Me.btnChange_20.Name = "btnChange_20"
        Me.btnChange_20.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_20.TabIndex = 318
        Me.btnChange_20.Text = "Change 20"
        Me.btnChange_20.UseVisualStyleBackColor = False
        '
        'btnChange_19
        '
        Me.btnChange_19.BackColor = System.Drawing.Color.Silver
        Me.btnChange_19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_19.ForeColor = System.Drawing.Color.Black
        Me.btnChange_19.Location = New System.Drawing.Point(584, 449)
        Me.btnChange_19.Name = "btnChange_19"
        Me.btnChange_19.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_19.TabIndex = 317
        Me.btnChange_19.Text = "Change 19"
        Me.btnChange_19.UseVisualStyleBackColor = False
        '
        'btnChange_18
        '
        Me.btnChange_18.BackColor = System.Drawing.Color.Silver
        Me.btnChange_18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_18.ForeColor = System.Drawing.Color.Black
        Me.btnChange_18.Location = New System.Drawing.Point(584, 425)
        Me.btnChange_18.Name = "btnChange_18"
        Me.btnChange_18.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_18.TabIndex = 316
        Me.btnChange_18.Text = "Change 18"
        Me.btnChange_18.UseVisualStyleBackColor = False
        '
        'btnChange_17
        '
        Me.btnChange_17.BackColor = System.Drawing.Color.Silver
        Me.btnChange_17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_17.ForeColor = System.Drawing.Color.Black
        Me.btnChange_17.Location = New System.Drawing.Point(584, 401)
        Me.btnChange_17.Name = "btnChange_17"
        Me.btnChange_17.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_17.TabIndex = 315
        Me.btnChange_17.Text = "Change 17"
        Me.btnChange_17.UseVisualStyleBackColor = False
        '
        'btnChange_16
        '
        Me.btnChange_16.BackColor = System.Drawing.Color.Silver
        Me.btnChange_16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_16.ForeColor = System.Drawing.Color.Black
        Me.btnChange_16.Location = New System.Drawing.Point(584, 377)
        Me.btnChange_16.Name = "btnChange_16"
        Me.btnChange_16.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_16.TabIndex = 314
        Me.btnChange_16.Text = "Change 16"
        Me.btnChange_16.UseVisualStyleBackColor = False
        '
        'btnChange_15
        '
        Me.btnChange_15.BackColor = System.Drawing.Color.Silver
        Me.btnChange_15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_15.ForeColor = System.Drawing.Color.Black
        Me.btnChange_15.Location = New System.Drawing.Point(584, 353)
        Me.btnChange_15.Name = "btnChange_15"
        Me.btnChange_15.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_15.TabIndex = 313
        Me.btnChange_15.Text = "Change 15"
        Me.btnChange_15.UseVisualStyleBackColor = False
        '
        'btnChange_14
        '
        Me.btnChange_14.BackColor = System.Drawing.Color.Silver
        Me.btnChange_14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_14.ForeColor = System.Drawing.Color.Black
        Me.btnChange_14.Location = New System.Drawing.Point(584, 329)
        Me.btnChange_14.Name = "btnChange_14"
        Me.btnChange_14.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_14.TabIndex = 312
        Me.btnChange_14.Text = "Change 14"
        Me.btnChange_14.UseVisualStyleBackColor = False
        '
        'btnChange_13
        '
        Me.btnChange_13.BackColor = System.Drawing.Color.Silver
        Me.btnChange_13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_13.ForeColor = System.Drawing.Color.Black
        Me.btnChange_13.Location = New System.Drawing.Point(584, 305)
        Me.btnChange_13.Name = "btnChange_13"
        Me.btnChange_13.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_13.TabIndex = 311
        Me.btnChange_13.Text = "Change 13"
        Me.btnChange_13.UseVisualStyleBackColor = False
        '
        'btnChange_12
        '
        Me.btnChange_12.BackColor = System.Drawing.Color.Silver
        Me.btnChange_12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_12.ForeColor = System.Drawing.Color.Black
        Me.btnChange_12.Location = New System.Drawing.Point(584, 281)
        Me.btnChange_12.Name = "btnChange_12"
        Me.btnChange_12.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_12.TabIndex = 310
        Me.btnChange_12.Text = "Change 12"
        Me.btnChange_12.UseVisualStyleBackColor = False
        '
        'btnChange_11
        '
        Me.btnChange_11.BackColor = System.Drawing.Color.Silver
        Me.btnChange_11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_11.ForeColor = System.Drawing.Color.Black
        Me.btnChange_11.Location = New System.Drawing.Point(584, 257)
        Me.btnChange_11.Name = "btnChange_11"
        Me.btnChange_11.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_11.TabIndex = 309
        Me.btnChange_11.Text = "Change 11"
        Me.btnChange_11.UseVisualStyleBackColor = False
        '
        'btnChange_10
        '
        Me.btnChange_10.BackColor = System.Drawing.Color.Silver
        Me.btnChange_10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_10.ForeColor = System.Drawing.Color.Black
        Me.btnChange_10.Location = New System.Drawing.Point(584, 233)
        Me.btnChange_10.Name = "btnChange_10"
        Me.btnChange_10.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_10.TabIndex = 308
        Me.btnChange_10.Text = "Change 10"
        Me.btnChange_10.UseVisualStyleBackColor = False
        '
        'btnChange_9
        '
        Me.btnChange_9.BackColor = System.Drawing.Color.Silver
        Me.btnChange_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_9.ForeColor = System.Drawing.Color.Black
        Me.btnChange_9.Location = New System.Drawing.Point(584, 209)
        Me.btnChange_9.Name = "btnChange_9"
        Me.btnChange_9.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_9.TabIndex = 307
        Me.btnChange_9.Text = "Change 9"
        Me.btnChange_9.UseVisualStyleBackColor = False
        '
        'btnChange_8
        '
        Me.btnChange_8.BackColor = System.Drawing.Color.Silver
        Me.btnChange_8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_8.ForeColor = System.Drawing.Color.Black
        Me.btnChange_8.Location = New System.Drawing.Point(584, 185)
        Me.btnChange_8.Name = "btnChange_8"
        Me.btnChange_8.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_8.TabIndex = 306
        Me.btnChange_8.Text = "Change 8"
        Me.btnChange_8.UseVisualStyleBackColor = False
        '
        'btnChange_7
        '
        Me.btnChange_7.BackColor = System.Drawing.Color.Silver
        Me.btnChange_7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_7.ForeColor = System.Drawing.Color.Black
        Me.btnChange_7.Location = New System.Drawing.Point(584, 161)
        Me.btnChange_7.Name = "btnChange_7"
        Me.btnChange_7.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_7.TabIndex = 305
        Me.btnChange_7.Text = "Change 7"
        Me.btnChange_7.UseVisualStyleBackColor = False
        '
        'btnChange_6
        '
        Me.btnChange_6.BackColor = System.Drawing.Color.Silver
        Me.btnChange_6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_6.ForeColor = System.Drawing.Color.Black
        Me.btnChange_6.Location = New System.Drawing.Point(584, 137)
        Me.btnChange_6.Name = "btnChange_6"
        Me.btnChange_6.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_6.TabIndex = 304
        Me.btnChange_6.Text = "Change 6"
        Me.btnChange_6.UseVisualStyleBackColor = False
        '
        'btnChange_5
        '
        Me.btnChange_5.BackColor = System.Drawing.Color.Silver
        Me.btnChange_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_5.ForeColor = System.Drawing.Color.Black
        Me.btnChange_5.Location = New System.Drawing.Point(584, 113)
        Me.btnChange_5.Name = "btnChange_5"
        Me.btnChange_5.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_5.TabIndex = 303
        Me.btnChange_5.Text = "Change 5"
        Me.btnChange_5.UseVisualStyleBackColor = False
        '
        'btnChange_4
        '
        Me.btnChange_4.BackColor = System.Drawing.Color.Silver
        Me.btnChange_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_4.ForeColor = System.Drawing.Color.Black
        Me.btnChange_4.Location = New System.Drawing.Point(584, 89)
        Me.btnChange_4.Name = "btnChange_4"
        Me.btnChange_4.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_4.TabIndex = 302
        Me.btnChange_4.Text = "Change 4"
        Me.btnChange_4.UseVisualStyleBackColor = False
        '
        'btnChange_3
        '
        Me.btnChange_3.BackColor = System.Drawing.Color.Silver
        Me.btnChange_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_3.ForeColor = System.Drawing.Color.Black
        Me.btnChange_3.Location = New System.Drawing.Point(584, 65)
        Me.btnChange_3.Name = "btnChange_3"
        Me.btnChange_3.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_3.TabIndex = 301
        Me.btnChange_3.Text = "Change 3"
        Me.btnChange_3.UseVisualStyleBackColor = False
        '
        'btnChange_2
        '
        Me.btnChange_2.BackColor = System.Drawing.Color.Silver
        Me.btnChange_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_2.ForeColor = System.Drawing.Color.Black
        Me.btnChange_2.Location = New System.Drawing.Point(584, 41)
        Me.btnChange_2.Name = "btnChange_2"
        Me.btnChange_2.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_2.TabIndex = 300
        Me.btnChange_2.Text = "Change 2"
        Me.btnChange_2.UseVisualStyleBackColor = False
        '
        'btnChange_1
        '
        Me.btnChange_1.BackColor = System.Drawing.Color.Silver
        Me.btnChange_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange_1.ForeColor = System.Drawing.Color.Black
        Me.btnChange_1.Location = New System.Drawing.Point(584, 17)
        Me.btnChange_1.Name = "btnChange_1"
        Me.btnChange_1.Size = New System.Drawing.Size(80, 26)
        Me.btnChange_1.TabIndex = 299
        Me.btnChange_1.Text = "Change 1"
        Me.btnChange_1.UseVisualStyleBackColor = False
        '
        'lblElvName_23
        '
        Me.lblElvName_23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_23.Location = New System.Drawing.Point(294, 548)
        Me.lblElvName_23.Name = "lblElvName_23"
        Me.lblElvName_23.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_23.TabIndex = 441
        Me.lblElvName_23.Text = "Elv"
        '
        'lblElvName_22
        '
        Me.lblElvName_22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_22.Location = New System.Drawing.Point(294, 524)
        Me.lblElvName_22.Name = "lblElvName_22"
        Me.lblElvName_22.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_22.TabIndex = 440
        Me.lblElvName_22.Text = "Elv"
        '
        'lblElvName_21
        '
        Me.lblElvName_21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_21.Location = New System.Drawing.Point(294, 500)
        Me.lblElvName_21.Name = "lblElvName_21"
        Me.lblElvName_21.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_21.TabIndex = 439
        Me.lblElvName_21.Text = "Elv"
        '
        'lblElvName_20
        '
        Me.lblElvName_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_20.Location = New System.Drawing.Point(294, 476)
        Me.lblElvName_20.Name = "lblElvName_20"
        Me.lblElvName_20.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_20.TabIndex = 438
        Me.lblElvName_20.Text = "Elv"
        '
        'lblElvName_19
        '
        Me.lblElvName_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_19.Location = New System.Drawing.Point(294, 452)
        Me.lblElvName_19.Name = "lblElvName_19"
        Me.lblElvName_19.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_19.TabIndex = 437
        Me.lblElvName_19.Text = "Elv"
        '
        'lblElvName_18
        '
        Me.lblElvName_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_18.Location = New System.Drawing.Point(294, 428)
        Me.lblElvName_18.Name = "lblElvName_18"
        Me.lblElvName_18.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_18.TabIndex = 436
        Me.lblElvName_18.Text = "Elv"
        '
        'lblElvName_17
        '
        Me.lblElvName_17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_17.Location = New System.Drawing.Point(294, 405)
        Me.lblElvName_17.Name = "lblElvName_17"
        Me.lblElvName_17.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_17.TabIndex = 435
        Me.lblElvName_17.Text = "Elv"
        '
        'lblElvName_16
        '
        Me.lblElvName_16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_16.Location = New System.Drawing.Point(294, 381)
        Me.lblElvName_16.Name = "lblElvName_16"
        Me.lblElvName_16.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_16.TabIndex = 434
        Me.lblElvName_16.Text = "Elv"
        '
        'lblElvName_24
        '
        Me.lblElvName_24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_24.Location = New System.Drawing.Point(294, 572)
        Me.lblElvName_24.Name = "lblElvName_24"
        Me.lblElvName_24.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_24.TabIndex = 418
        Me.lblElvName_24.Text = "Elv"
        '
        'lblSTPT_24
        '
        Me.lblSTPT_24.AutoSize = True
        Me.lblSTPT_24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_24.Location = New System.Drawing.Point(6, 572)
        Me.lblSTPT_24.Name = "lblSTPT_24"
        Me.lblSTPT_24.Size = New System.Drawing.Size(89, 18)
        Me.lblSTPT_24.TabIndex = 167
        Me.lblSTPT_24.Text = "STPT 24: N"
        '
        'lblElvName_15
        '
        Me.lblElvName_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_15.Location = New System.Drawing.Point(294, 357)
        Me.lblElvName_15.Name = "lblElvName_15"
        Me.lblElvName_15.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_15.TabIndex = 433
        Me.lblElvName_15.Text = "Elv"
        '
        'lblElvName_14
        '
        Me.lblElvName_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_14.Location = New System.Drawing.Point(294, 332)
        Me.lblElvName_14.Name = "lblElvName_14"
        Me.lblElvName_14.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_14.TabIndex = 432
        Me.lblElvName_14.Text = "Elv"
        '
        'lblElv_24
        '
        Me.lblElv_24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv_24.Location = New System.Drawing.Point(321, 572)
        Me.lblElv_24.Name = "lblElv_24"
        Me.lblElv_24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblElv_24.Size = New System.Drawing.Size(60, 20)
        Me.lblElv_24.TabIndex = 323
        Me.lblElv_24.Text = "00.000"
        Me.lblElv_24.Visible = False
        '
        'lblElvName_13
        '
        Me.lblElvName_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_13.Location = New System.Drawing.Point(294, 308)
        Me.lblElvName_13.Name = "lblElvName_13"
        Me.lblElvName_13.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_13.TabIndex = 431
        Me.lblElvName_13.Text = "Elv"
        '
        'lblElvName_12
        '
        Me.lblElvName_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_12.Location = New System.Drawing.Point(294, 284)
        Me.lblElvName_12.Name = "lblElvName_12"
        Me.lblElvName_12.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_12.TabIndex = 430
        Me.lblElvName_12.Text = "Elv"
        '
        'lblElvName_11
        '
        Me.lblElvName_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_11.Location = New System.Drawing.Point(294, 260)
        Me.lblElvName_11.Name = "lblElvName_11"
        Me.lblElvName_11.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_11.TabIndex = 429
        Me.lblElvName_11.Text = "Elv"
        '
        'lblElvName_10
        '
        Me.lblElvName_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_10.Location = New System.Drawing.Point(294, 236)
        Me.lblElvName_10.Name = "lblElvName_10"
        Me.lblElvName_10.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_10.TabIndex = 428
        Me.lblElvName_10.Text = "Elv"
        '
        'lblElvName_9
        '
        Me.lblElvName_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_9.Location = New System.Drawing.Point(294, 212)
        Me.lblElvName_9.Name = "lblElvName_9"
        Me.lblElvName_9.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_9.TabIndex = 427
        Me.lblElvName_9.Text = "Elv"
        '
        'lblElvName_8
        '
        Me.lblElvName_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_8.Location = New System.Drawing.Point(294, 188)
        Me.lblElvName_8.Name = "lblElvName_8"
        Me.lblElvName_8.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_8.TabIndex = 426
        Me.lblElvName_8.Text = "Elv"
        '
        'lblElvName_7
        '
        Me.lblElvName_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_7.Location = New System.Drawing.Point(294, 164)
        Me.lblElvName_7.Name = "lblElvName_7"
        Me.lblElvName_7.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_7.TabIndex = 425
        Me.lblElvName_7.Text = "Elv"
        '
        'lblElvName_6
        '
        Me.lblElvName_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_6.Location = New System.Drawing.Point(294, 140)
        Me.lblElvName_6.Name = "lblElvName_6"
        Me.lblElvName_6.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_6.TabIndex = 424
        Me.lblElvName_6.Text = "Elv"
        '
        'lblElvName_5
        '
        Me.lblElvName_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_5.Location = New System.Drawing.Point(294, 116)
        Me.lblElvName_5.Name = "lblElvName_5"
        Me.lblElvName_5.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_5.TabIndex = 423
        Me.lblElvName_5.Text = "Elv"
        '
        'lblElvName_4
        '
        Me.lblElvName_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_4.Location = New System.Drawing.Point(294, 92)
        Me.lblElvName_4.Name = "lblElvName_4"
        Me.lblElvName_4.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_4.TabIndex = 422
        Me.lblElvName_4.Text = "Elv"
        '
        'lblElvName_3
        '
        Me.lblElvName_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_3.Location = New System.Drawing.Point(294, 68)
        Me.lblElvName_3.Name = "lblElvName_3"
        Me.lblElvName_3.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_3.TabIndex = 421
        Me.lblElvName_3.Text = "Elv"
        '
        'lblElvName_2
        '
        Me.lblElvName_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_2.Location = New System.Drawing.Point(294, 44)
        Me.lblElvName_2.Name = "lblElvName_2"
        Me.lblElvName_2.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_2.TabIndex = 420
        Me.lblElvName_2.Text = "Elv"
        '
        'lblElvName_1
        '
        Me.lblElvName_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElvName_1.Location = New System.Drawing.Point(294, 20)
        Me.lblElvName_1.Name = "lblElvName_1"
        Me.lblElvName_1.Size = New System.Drawing.Size(29, 20)
        Me.lblElvName_1.TabIndex = 419
        Me.lblElvName_1.Text = "Elv"
        '
        'lblSTPT_E_23
        '
        Me.lblSTPT_E_23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_23.Location = New System.Drawing.Point(198, 548)
        Me.lblSTPT_E_23.Name = "lblSTPT_E_23"
        Me.lblSTPT_E_23.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_23.TabIndex = 417
        Me.lblSTPT_E_23.Text = "000,00.000"
        Me.lblSTPT_E_23.Visible = False
        '
        'lblSTPT_E_22
        '
        Me.lblSTPT_E_22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_22.Location = New System.Drawing.Point(198, 524)
        Me.lblSTPT_E_22.Name = "lblSTPT_E_22"
        Me.lblSTPT_E_22.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_22.TabIndex = 416
        Me.lblSTPT_E_22.Text = "000,00.000"
        Me.lblSTPT_E_22.Visible = False
        '
        'lblSTPT_E_21
        '
        Me.lblSTPT_E_21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_21.Location = New System.Drawing.Point(198, 500)
        Me.lblSTPT_E_21.Name = "lblSTPT_E_21"
        Me.lblSTPT_E_21.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_21.TabIndex = 415
        Me.lblSTPT_E_21.Text = "000,00.000"
        Me.lblSTPT_E_21.Visible = False
        '
        'lblSTPT_E_20
        '
        Me.lblSTPT_E_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_20.Location = New System.Drawing.Point(198, 476)
        Me.lblSTPT_E_20.Name = "lblSTPT_E_20"
        Me.lblSTPT_E_20.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_20.TabIndex = 414
        Me.lblSTPT_E_20.Text = "000,00.000"
        Me.lblSTPT_E_20.Visible = False
        '
        'lblSTPT_E_19
        '
        Me.lblSTPT_E_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_19.Location = New System.Drawing.Point(198, 452)
        Me.lblSTPT_E_19.Name = "lblSTPT_E_19"
        Me.lblSTPT_E_19.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_19.TabIndex = 413
        Me.lblSTPT_E_19.Text = "000,00.000"
        Me.lblSTPT_E_19.Visible = False
        '
        'lblSTPT_E_18
        '
        Me.lblSTPT_E_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_18.Location = New System.Drawing.Point(198, 428)
        Me.lblSTPT_E_18.Name = "lblSTPT_E_18"
        Me.lblSTPT_E_18.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_18.TabIndex = 412
        Me.lblSTPT_E_18.Text = "000,00.000"
        Me.lblSTPT_E_18.Visible = False
        '
        'lblSTPT_E_17
        '
        Me.lblSTPT_E_17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_17.Location = New System.Drawing.Point(198, 404)
        Me.lblSTPT_E_17.Name = "lblSTPT_E_17"
        Me.lblSTPT_E_17.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_17.TabIndex = 411
        Me.lblSTPT_E_17.Text = "000,00.000"
        Me.lblSTPT_E_17.Visible = False
        '
        'lblSTPT_E_16
        '
        Me.lblSTPT_E_16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_16.Location = New System.Drawing.Point(198, 380)
        Me.lblSTPT_E_16.Name = "lblSTPT_E_16"
        Me.lblSTPT_E_16.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_16.TabIndex = 410
        Me.lblSTPT_E_16.Text = "000,00.000"
        Me.lblSTPT_E_16.Visible = False
        '
        'lblSTPT_E_15
        '
        Me.lblSTPT_E_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_15.Location = New System.Drawing.Point(198, 356)
        Me.lblSTPT_E_15.Name = "lblSTPT_E_15"
        Me.lblSTPT_E_15.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_15.TabIndex = 409
        Me.lblSTPT_E_15.Text = "000,00.000"
        Me.lblSTPT_E_15.Visible = False
        '
        'lblSTPT_E_14
        '
        Me.lblSTPT_E_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_14.Location = New System.Drawing.Point(198, 332)
        Me.lblSTPT_E_14.Name = "lblSTPT_E_14"
        Me.lblSTPT_E_14.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_14.TabIndex = 408
        Me.lblSTPT_E_14.Text = "000,00.000"
        Me.lblSTPT_E_14.Visible = False
        '
        'lblSTPT_E_13
        '
        Me.lblSTPT_E_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_13.Location = New System.Drawing.Point(198, 308)
        Me.lblSTPT_E_13.Name = "lblSTPT_E_13"
        Me.lblSTPT_E_13.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_13.TabIndex = 407
        Me.lblSTPT_E_13.Text = "000,00.000"
        Me.lblSTPT_E_13.Visible = False
        '
        'lblSTPT_E_12
        '
        Me.lblSTPT_E_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_12.Location = New System.Drawing.Point(198, 284)
        Me.lblSTPT_E_12.Name = "lblSTPT_E_12"
        Me.lblSTPT_E_12.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_12.TabIndex = 406
        Me.lblSTPT_E_12.Text = "000,00.000"
        Me.lblSTPT_E_12.Visible = False
        '
        'lblSTPT_E_11
        '
        Me.lblSTPT_E_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_11.Location = New System.Drawing.Point(198, 260)
        Me.lblSTPT_E_11.Name = "lblSTPT_E_11"
        Me.lblSTPT_E_11.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_11.TabIndex = 405
        Me.lblSTPT_E_11.Text = "000,00.000"
        Me.lblSTPT_E_11.Visible = False
        '
        'lblSTPT_E_10
        '
        Me.lblSTPT_E_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_10.Location = New System.Drawing.Point(198, 236)
        Me.lblSTPT_E_10.Name = "lblSTPT_E_10"
        Me.lblSTPT_E_10.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_10.TabIndex = 404
        Me.lblSTPT_E_10.Text = "000,00.000"
        Me.lblSTPT_E_10.Visible = False
        '
        'lblSTPT_E_9
        '
        Me.lblSTPT_E_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_9.Location = New System.Drawing.Point(198, 212)
        Me.lblSTPT_E_9.Name = "lblSTPT_E_9"
        Me.lblSTPT_E_9.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_9.TabIndex = 403
        Me.lblSTPT_E_9.Text = "000,00.000"
        Me.lblSTPT_E_9.Visible = False
        '
        'lblSTPT_E_8
        '
        Me.lblSTPT_E_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_8.Location = New System.Drawing.Point(198, 188)
        Me.lblSTPT_E_8.Name = "lblSTPT_E_8"
        Me.lblSTPT_E_8.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_8.TabIndex = 402
        Me.lblSTPT_E_8.Text = "000,00.000"
        Me.lblSTPT_E_8.Visible = False
        '
        'lblSTPT_E_7
        '
        Me.lblSTPT_E_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_7.Location = New System.Drawing.Point(198, 164)
        Me.lblSTPT_E_7.Name = "lblSTPT_E_7"
        Me.lblSTPT_E_7.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_7.TabIndex = 401
        Me.lblSTPT_E_7.Text = "000,00.000"
        Me.lblSTPT_E_7.Visible = False
        '
        'lblSTPT_E_6
        '
        Me.lblSTPT_E_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_6.Location = New System.Drawing.Point(198, 140)
        Me.lblSTPT_E_6.Name = "lblSTPT_E_6"
        Me.lblSTPT_E_6.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_6.TabIndex = 400
        Me.lblSTPT_E_6.Text = "000,00.000"
        Me.lblSTPT_E_6.Visible = False
        '
        'lblSTPT_E_5
        '
        Me.lblSTPT_E_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_5.Location = New System.Drawing.Point(198, 116)
        Me.lblSTPT_E_5.Name = "lblSTPT_E_5"
        Me.lblSTPT_E_5.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_5.TabIndex = 399
        Me.lblSTPT_E_5.Text = "000,00.000"
        Me.lblSTPT_E_5.Visible = False
        '
        'lblSTPT_E_4
        '
        Me.lblSTPT_E_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_4.Location = New System.Drawing.Point(198, 92)
        Me.lblSTPT_E_4.Name = "lblSTPT_E_4"
        Me.lblSTPT_E_4.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_4.TabIndex = 398
        Me.lblSTPT_E_4.Text = "000,00.000"
        Me.lblSTPT_E_4.Visible = False
        '
        'lblSTPT_E_3
        '
        Me.lblSTPT_E_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_3.Location = New System.Drawing.Point(198, 68)
        Me.lblSTPT_E_3.Name = "lblSTPT_E_3"
        Me.lblSTPT_E_3.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_3.TabIndex = 397
        Me.lblSTPT_E_3.Text = "000,00.000"
        Me.lblSTPT_E_3.Visible = False
        '
        'lblSTPT_E_2
        '
        Me.lblSTPT_E_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_2.Location = New System.Drawing.Point(198, 44)
        Me.lblSTPT_E_2.Name = "lblSTPT_E_2"
        Me.lblSTPT_E_2.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_2.TabIndex = 396
        Me.lblSTPT_E_2.Text = "000,00.000"
        Me.lblSTPT_E_2.Visible = False
        '
        'lblSTPT_E_1
        '
        Me.lblSTPT_E_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_E_1.Location = New System.Drawing.Point(198, 20)
        Me.lblSTPT_E_1.Name = "lblSTPT_E_1"
        Me.lblSTPT_E_1.Size = New System.Drawing.Size(88, 20)
        Me.lblSTPT_E_1.TabIndex = 395
        Me.lblSTPT_E_1.Text = "000,00.000"
        Me.lblSTPT_E_1.Visible = False
        '
        'lblE_23
        '
        Me.lblE_23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_23.Location = New System.Drawing.Point(173, 548)
        Me.lblE_23.Name = "lblE_23"
        Me.lblE_23.Size = New System.Drawing.Size(28, 20)
        Me.lblE_23.TabIndex = 393
        Me.lblE_23.Text = "- E"
        '
        'lblE_22
        '
        Me.lblE_22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_22.Location = New System.Drawing.Point(173, 524)
        Me.lblE_22.Name = "lblE_22"
        Me.lblE_22.Size = New System.Drawing.Size(28, 20)
        Me.lblE_22.TabIndex = 392
        Me.lblE_22.Text = "- E"
        '
        'lblE_21
        '
        Me.lblE_21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_21.Location = New System.Drawing.Point(173, 499)
        Me.lblE_21.Name = "lblE_21"
        Me.lblE_21.Size = New System.Drawing.Size(28, 20)
        Me.lblE_21.TabIndex = 391
        Me.lblE_21.Text = "- E"
        '
        'lblE_20
        '
        Me.lblE_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_20.Location = New System.Drawing.Point(173, 476)
        Me.lblE_20.Name = "lblE_20"
        Me.lblE_20.Size = New System.Drawing.Size(28, 20)
        Me.lblE_20.TabIndex = 390
        Me.lblE_20.Text = "- E"
        '
        'lblE_19
        '
        Me.lblE_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_19.Location = New System.Drawing.Point(173, 452)
        Me.lblE_19.Name = "lblE_19"
        Me.lblE_19.Size = New System.Drawing.Size(28, 20)
        Me.lblE_19.TabIndex = 389
        Me.lblE_19.Text = "- E"
        '
        'lblE_18
        '
        Me.lblE_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_18.Location = New System.Drawing.Point(173, 428)
        Me.lblE_18.Name = "lblE_18"
        Me.lblE_18.Size = New System.Drawing.Size(28, 20)
        Me.lblE_18.TabIndex = 388
        Me.lblE_18.Text = "- E"
        '
        'lblE_17
        '
        Me.lblE_17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_17.Location = New System.Drawing.Point(173, 404)
        Me.lblE_17.Name = "lblE_17"
        Me.lblE_17.Size = New System.Drawing.Size(28, 20)
        Me.lblE_17.TabIndex = 387
        Me.lblE_17.Text = "- E"
        '
        'lblE_16
        '
        Me.lblE_16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_16.Location = New System.Drawing.Point(173, 380)
        Me.lblE_16.Name = "lblE_16"
        Me.lblE_16.Size = New System.Drawing.Size(28, 20)
        Me.lblE_16.TabIndex = 386
        Me.lblE_16.Text = "- E"
        '
        'lblE_15
        '
        Me.lblE_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_15.Location = New System.Drawing.Point(173, 356)
        Me.lblE_15.Name = "lblE_15"
        Me.lblE_15.Size = New System.Drawing.Size(28, 20)
        Me.lblE_15.TabIndex = 385
        Me.lblE_15.Text = "- E"
        '
        'lblE_14
        '
        Me.lblE_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_14.Location = New System.Drawing.Point(173, 332)
        Me.lblE_14.Name = "lblE_14"
        Me.lblE_14.Size = New System.Drawing.Size(28, 20)
        Me.lblE_14.TabIndex = 384
        Me.lblE_14.Text = "- E"
        '
        'lblE_13
        '
        Me.lblE_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_13.Location = New System.Drawing.Point(173, 308)
        Me.lblE_13.Name = "lblE_13"
        Me.lblE_13.Size = New System.Drawing.Size(28, 20)
        Me.lblE_13.TabIndex = 383
        Me.lblE_13.Text = "- E"
        '
        'lblE_12
        '
        Me.lblE_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_12.Location = New System.Drawing.Point(173, 284)
        Me.lblE_12.Name = "lblE_12"
        Me.lblE_12.Size = New System.Drawing.Size(28, 20)
        Me.lblE_12.TabIndex = 382
        Me.lblE_12.Text = "- E"
        '
        'lblE_11
        '
        Me.lblE_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_11.Location = New System.Drawing.Point(173, 260)
        Me.lblE_11.Name = "lblE_11"
        Me.lblE_11.Size = New System.Drawing.Size(28, 20)
        Me.lblE_11.TabIndex = 381
        Me.lblE_11.Text = "- E"
        '
        'lblE_10
        '
        Me.lblE_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_10.Location = New System.Drawing.Point(173, 236)
        Me.lblE_10.Name = "lblE_10"
        Me.lblE_10.Size = New System.Drawing.Size(28, 20)
        Me.lblE_10.TabIndex = 380
        Me.lblE_10.Text = "- E"
        '
        'lblE_9
        '
        Me.lblE_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_9.Location = New System.Drawing.Point(173, 212)
        Me.lblE_9.Name = "lblE_9"
        Me.lblE_9.Size = New System.Drawing.Size(28, 20)
        Me.lblE_9.TabIndex = 379
        Me.lblE_9.Text = "- E"
        '
        'lblE_8
        '
        Me.lblE_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_8.Location = New System.Drawing.Point(173, 188)
        Me.lblE_8.Name = "lblE_8"
        Me.lblE_8.Size = New System.Drawing.Size(28, 20)
        Me.lblE_8.TabIndex = 378
        Me.lblE_8.Text = "- E"
        '
        'lblE_7
        '
        Me.lblE_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_7.Location = New System.Drawing.Point(173, 164)
        Me.lblE_7.Name = "lblE_7"
        Me.lblE_7.Size = New System.Drawing.Size(28, 20)
        Me.lblE_7.TabIndex = 377
        Me.lblE_7.Text = "- E"
        '
        'lblE_6
        '
        Me.lblE_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_6.Location = New System.Drawing.Point(173, 140)
        Me.lblE_6.Name = "lblE_6"
        Me.lblE_6.Size = New System.Drawing.Size(28, 20)
        Me.lblE_6.TabIndex = 376
        Me.lblE_6.Text = "- E"
        '
        'lblE_5
        '
        Me.lblE_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_5.Location = New System.Drawing.Point(173, 116)
        Me.lblE_5.Name = "lblE_5"
        Me.lblE_5.Size = New System.Drawing.Size(28, 20)
        Me.lblE_5.TabIndex = 375
        Me.lblE_5.Text = "- E"
        '
        'lblE_4
        '
        Me.lblE_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_4.Location = New System.Drawing.Point(173, 92)
        Me.lblE_4.Name = "lblE_4"
        Me.lblE_4.Size = New System.Drawing.Size(28, 20)
        Me.lblE_4.TabIndex = 374
        Me.lblE_4.Text = "- E"
        '
        'lblE_3
        '
        Me.lblE_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_3.Location = New System.Drawing.Point(173, 68)
        Me.lblE_3.Name = "lblE_3"
        Me.lblE_3.Size = New System.Drawing.Size(28, 20)
        Me.lblE_3.TabIndex = 373
        Me.lblE_3.Text = "- E"
        '
        'lblE_2
        '
        Me.lblE_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_2.Location = New System.Drawing.Point(173, 44)
        Me.lblE_2.Name = "lblE_2"
        Me.lblE_2.Size = New System.Drawing.Size(28, 20)
        Me.lblE_2.TabIndex = 372
        Me.lblE_2.Text = "- E"
        '
        'lblE_1
        '
        Me.lblE_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_1.Location = New System.Drawing.Point(173, 20)
        Me.lblE_1.Name = "lblE_1"
        Me.lblE_1.Size = New System.Drawing.Size(28, 20)
        Me.lblE_1.TabIndex = 371
        Me.lblE_1.Text = "- E"
        '
        'lblSTPT_N_23
        '
        Me.lblSTPT_N_23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTPT_N_23.Location = New System.Drawing.Point(93, 548)
    End Sub

End Class
