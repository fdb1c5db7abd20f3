Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart16()
        Me.txtVHF_7.Location = New System.Drawing.Point(211, 185)
        Me.txtVHF_7.Name = "txtVHF_7"
        Me.txtVHF_7.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_7.TabIndex = 88
        '
        'txtVHF_6
        '
        Me.txtVHF_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_6.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_6.Location = New System.Drawing.Point(211, 163)
        Me.txtVHF_6.Name = "txtVHF_6"
        Me.txtVHF_6.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_6.TabIndex = 87
        '
        'txtVHF_5
        '
        Me.txtVHF_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_5.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_5.Location = New System.Drawing.Point(211, 141)
        Me.txtVHF_5.Name = "txtVHF_5"
        Me.txtVHF_5.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_5.TabIndex = 86
        '
        'txtVHF_4
        '
        Me.txtVHF_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_4.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_4.Location = New System.Drawing.Point(211, 119)
        Me.txtVHF_4.Name = "txtVHF_4"
        Me.txtVHF_4.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_4.TabIndex = 85
        '
        'txtVHF_3
        '
        Me.txtVHF_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_3.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_3.Location = New System.Drawing.Point(211, 97)
        Me.txtVHF_3.Name = "txtVHF_3"
        Me.txtVHF_3.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_3.TabIndex = 84
        '
        'txtVHF_2
        '
        Me.txtVHF_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_2.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_2.Location = New System.Drawing.Point(211, 75)
        Me.txtVHF_2.Name = "txtVHF_2"
        Me.txtVHF_2.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_2.TabIndex = 83
        '
        'txtVHF_1
        '
        Me.txtVHF_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVHF_1.ForeColor = System.Drawing.Color.Black
        Me.txtVHF_1.Location = New System.Drawing.Point(211, 53)
        Me.txtVHF_1.Name = "txtVHF_1"
        Me.txtVHF_1.Size = New System.Drawing.Size(119, 20)
        Me.txtVHF_1.TabIndex = 82
        '
        'btnVHF_14
        '
        Me.btnVHF_14.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_14.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_14.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_14.Location = New System.Drawing.Point(135, 339)
        Me.btnVHF_14.Name = "btnVHF_14"
        Me.btnVHF_14.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_14.TabIndex = 53
        Me.btnVHF_14.Text = "Change 14"
        Me.btnVHF_14.UseVisualStyleBackColor = False
        '
        'btnVHF_13
        '
        Me.btnVHF_13.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_13.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_13.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_13.Location = New System.Drawing.Point(135, 317)
        Me.btnVHF_13.Name = "btnVHF_13"
        Me.btnVHF_13.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_13.TabIndex = 52
        Me.btnVHF_13.Text = "Change 13"
        Me.btnVHF_13.UseVisualStyleBackColor = False
        '
        'btnVHF_12
        '
        Me.btnVHF_12.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_12.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_12.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_12.Location = New System.Drawing.Point(135, 295)
        Me.btnVHF_12.Name = "btnVHF_12"
        Me.btnVHF_12.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_12.TabIndex = 51
        Me.btnVHF_12.Text = "Change 12"
        Me.btnVHF_12.UseVisualStyleBackColor = False
        '
        'btnVHF_11
        '
        Me.btnVHF_11.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_11.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_11.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_11.Location = New System.Drawing.Point(135, 273)
        Me.btnVHF_11.Name = "btnVHF_11"
        Me.btnVHF_11.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_11.TabIndex = 50
        Me.btnVHF_11.Text = "Change 11"
        Me.btnVHF_11.UseVisualStyleBackColor = False
        '
        'btnVHF_10
        '
        Me.btnVHF_10.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_10.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_10.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_10.Location = New System.Drawing.Point(135, 251)
        Me.btnVHF_10.Name = "btnVHF_10"
        Me.btnVHF_10.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_10.TabIndex = 49
        Me.btnVHF_10.Text = "Change 10"
        Me.btnVHF_10.UseVisualStyleBackColor = False
        '
        'btnVHF_9
        '
        Me.btnVHF_9.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_9.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_9.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_9.Location = New System.Drawing.Point(135, 229)
        Me.btnVHF_9.Name = "btnVHF_9"
        Me.btnVHF_9.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_9.TabIndex = 48
        Me.btnVHF_9.Text = "Change 9"
        Me.btnVHF_9.UseVisualStyleBackColor = False
        '
        'btnVHF_8
        '
        Me.btnVHF_8.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_8.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_8.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_8.Location = New System.Drawing.Point(135, 207)
        Me.btnVHF_8.Name = "btnVHF_8"
        Me.btnVHF_8.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_8.TabIndex = 47
        Me.btnVHF_8.Text = "Change 8"
        Me.btnVHF_8.UseVisualStyleBackColor = False
        '
        'btnVHF_7
        '
        Me.btnVHF_7.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_7.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_7.Location = New System.Drawing.Point(135, 185)
        Me.btnVHF_7.Name = "btnVHF_7"
        Me.btnVHF_7.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_7.TabIndex = 46
        Me.btnVHF_7.Text = "Change 7"
        Me.btnVHF_7.UseVisualStyleBackColor = False
        '
        'btnVHF_6
        '
        Me.btnVHF_6.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_6.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_6.Location = New System.Drawing.Point(135, 163)
        Me.btnVHF_6.Name = "btnVHF_6"
        Me.btnVHF_6.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_6.TabIndex = 45
        Me.btnVHF_6.Text = "Change 6"
        Me.btnVHF_6.UseVisualStyleBackColor = False
        '
        'btnVHF_5
        '
        Me.btnVHF_5.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_5.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_5.Location = New System.Drawing.Point(135, 141)
        Me.btnVHF_5.Name = "btnVHF_5"
        Me.btnVHF_5.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_5.TabIndex = 44
        Me.btnVHF_5.Text = "Change 5"
        Me.btnVHF_5.UseVisualStyleBackColor = False
        '
        'btnVHF_4
        '
        Me.btnVHF_4.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_4.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_4.Location = New System.Drawing.Point(135, 119)
        Me.btnVHF_4.Name = "btnVHF_4"
        Me.btnVHF_4.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_4.TabIndex = 43
        Me.btnVHF_4.Text = "Change 4"
        Me.btnVHF_4.UseVisualStyleBackColor = False
        '
        'btnVHF_3
        '
        Me.btnVHF_3.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_3.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_3.Location = New System.Drawing.Point(135, 97)
        Me.btnVHF_3.Name = "btnVHF_3"
        Me.btnVHF_3.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_3.TabIndex = 42
        Me.btnVHF_3.Text = "Change 3"
        Me.btnVHF_3.UseVisualStyleBackColor = False
        '
        'btnVHF_2
        '
        Me.btnVHF_2.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_2.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_2.Location = New System.Drawing.Point(135, 75)
        Me.btnVHF_2.Name = "btnVHF_2"
        Me.btnVHF_2.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_2.TabIndex = 41
        Me.btnVHF_2.Text = "Change 2"
        Me.btnVHF_2.UseVisualStyleBackColor = False
        '
        'btnVHF_1
        '
        Me.btnVHF_1.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_1.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_1.Location = New System.Drawing.Point(135, 53)
        Me.btnVHF_1.Name = "btnVHF_1"
        Me.btnVHF_1.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_1.TabIndex = 40
        Me.btnVHF_1.Text = "Change 1"
        Me.btnVHF_1.UseVisualStyleBackColor = False
        '
        'lblVHF_Val_20
        '
        Me.lblVHF_Val_20.Location = New System.Drawing.Point(74, 473)
        Me.lblVHF_Val_20.Name = "lblVHF_Val_20"
        Me.lblVHF_Val_20.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_20.TabIndex = 39
        Me.lblVHF_Val_20.Text = "121.700"
        '
        'lblVHF_Val_19
        '
        Me.lblVHF_Val_19.Location = New System.Drawing.Point(74, 451)
        Me.lblVHF_Val_19.Name = "lblVHF_Val_19"
        Me.lblVHF_Val_19.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_19.TabIndex = 38
        Me.lblVHF_Val_19.Text = "123.700"
        '
        'lblVHF_Val_18
        '
        Me.lblVHF_Val_18.Location = New System.Drawing.Point(74, 429)
        Me.lblVHF_Val_18.Name = "lblVHF_Val_18"
        Me.lblVHF_Val_18.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_18.TabIndex = 37
        Me.lblVHF_Val_18.Text = "141.800"
        '
        'lblVHF_Val_17
        '
        Me.lblVHF_Val_17.Location = New System.Drawing.Point(74, 407)
        Me.lblVHF_Val_17.Name = "lblVHF_Val_17"
        Me.lblVHF_Val_17.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_17.TabIndex = 36
        Me.lblVHF_Val_17.Text = "120.000"
        '
        'lblVHF_Val_16
        '
        Me.lblVHF_Val_16.Location = New System.Drawing.Point(74, 385)
        Me.lblVHF_Val_16.Name = "lblVHF_Val_16"
        Me.lblVHF_Val_16.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_16.TabIndex = 35
        Me.lblVHF_Val_16.Text = "126.800"
        '
        'lblVHF_Val_15
        '
        Me.lblVHF_Val_15.Location = New System.Drawing.Point(74, 363)
        Me.lblVHF_Val_15.Name = "lblVHF_Val_15"
        Me.lblVHF_Val_15.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_15.TabIndex = 34
        Me.lblVHF_Val_15.Text = "134.100"
        '
        'lblVHF_Val_14
        '
        Me.lblVHF_Val_14.Location = New System.Drawing.Point(74, 341)
        Me.lblVHF_Val_14.Name = "lblVHF_Val_14"
        Me.lblVHF_Val_14.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_14.TabIndex = 33
        Me.lblVHF_Val_14.Text = "120.100"
        '
        'lblVHF_Val_13
        '
        Me.lblVHF_Val_13.Location = New System.Drawing.Point(74, 319)
        Me.lblVHF_Val_13.Name = "lblVHF_Val_13"
        Me.lblVHF_Val_13.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_13.TabIndex = 32
        Me.lblVHF_Val_13.Text = "119.500"
        '
        'lblVHF_Val_12
        '
        Me.lblVHF_Val_12.Location = New System.Drawing.Point(74, 297)
        Me.lblVHF_Val_12.Name = "lblVHF_Val_12"
        Me.lblVHF_Val_12.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_12.TabIndex = 31
        Me.lblVHF_Val_12.Text = "121.200"
        '
        'lblVHF_Val_11
        '
        Me.lblVHF_Val_11.Location = New System.Drawing.Point(74, 275)
        Me.lblVHF_Val_11.Name = "lblVHF_Val_11"
        Me.lblVHF_Val_11.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_11.TabIndex = 30
        Me.lblVHF_Val_11.Text = "132.575"
        '
        'lblVHF_Val_10
        '
        Me.lblVHF_Val_10.Location = New System.Drawing.Point(74, 253)
        Me.lblVHF_Val_10.Name = "lblVHF_Val_10"
        Me.lblVHF_Val_10.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_10.TabIndex = 29
        Me.lblVHF_Val_10.Text = "132.325"
        '
        'lblVHF_Val_9
        '
        Me.lblVHF_Val_9.Location = New System.Drawing.Point(74, 231)
        Me.lblVHF_Val_9.Name = "lblVHF_Val_9"
        Me.lblVHF_Val_9.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_9.TabIndex = 28
        Me.lblVHF_Val_9.Text = "132.875"
        '
        'lblVHF_Val_8
        '
        Me.lblVHF_Val_8.Location = New System.Drawing.Point(74, 209)
        Me.lblVHF_Val_8.Name = "lblVHF_Val_8"
        Me.lblVHF_Val_8.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_8.TabIndex = 27
        Me.lblVHF_Val_8.Text = "126.150"
        '
        'lblVHF_Val_7
        '
        Me.lblVHF_Val_7.Location = New System.Drawing.Point(74, 187)
        Me.lblVHF_Val_7.Name = "lblVHF_Val_7"
        Me.lblVHF_Val_7.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_7.TabIndex = 26
        Me.lblVHF_Val_7.Text = "132.350"
        '
        'lblVHF_Val_6
        '
        Me.lblVHF_Val_6.Location = New System.Drawing.Point(74, 165)
        Me.lblVHF_Val_6.Name = "lblVHF_Val_6"
        Me.lblVHF_Val_6.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_6.TabIndex = 25
        Me.lblVHF_Val_6.Text = "133.150"
        '
        'lblVHF_Val_5
        '
        Me.lblVHF_Val_5.Location = New System.Drawing.Point(74, 143)
        Me.lblVHF_Val_5.Name = "lblVHF_Val_5"
        Me.lblVHF_Val_5.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_5.TabIndex = 24
        Me.lblVHF_Val_5.Text = "134.250"
        '
        'lblVHF_Val_4
        '
        Me.lblVHF_Val_4.Location = New System.Drawing.Point(74, 121)
        Me.lblVHF_Val_4.Name = "lblVHF_Val_4"
        Me.lblVHF_Val_4.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_4.TabIndex = 23
        Me.lblVHF_Val_4.Text = "126.200"
        '
        'lblVHF_Val_3
        '
        Me.lblVHF_Val_3.Location = New System.Drawing.Point(74, 99)
        Me.lblVHF_Val_3.Name = "lblVHF_Val_3"
        Me.lblVHF_Val_3.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_3.TabIndex = 22
        Me.lblVHF_Val_3.Text = "138.200"
        '
        'lblVHF_Val_2
        '
        Me.lblVHF_Val_2.Location = New System.Drawing.Point(74, 77)
        Me.lblVHF_Val_2.Name = "lblVHF_Val_2"
        Me.lblVHF_Val_2.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_2.TabIndex = 21
        Me.lblVHF_Val_2.Text = "138.100"
        '
        'lblVHF_Val_1
        '
        Me.lblVHF_Val_1.Location = New System.Drawing.Point(74, 55)
        Me.lblVHF_Val_1.Name = "lblVHF_Val_1"
        Me.lblVHF_Val_1.Size = New System.Drawing.Size(55, 14)
        Me.lblVHF_Val_1.TabIndex = 20
        Me.lblVHF_Val_1.Text = "138.050"
        '
        'lblVHF_20
        '
        Me.lblVHF_20.Location = New System.Drawing.Point(10, 473)
        Me.lblVHF_20.Name = "lblVHF_20"
        Me.lblVHF_20.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_20.TabIndex = 19
        Me.lblVHF_20.Text = "Preset 20:"
        Me.lblVHF_20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_19
        '
        Me.lblVHF_19.Location = New System.Drawing.Point(10, 451)
        Me.lblVHF_19.Name = "lblVHF_19"
        Me.lblVHF_19.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_19.TabIndex = 18
        Me.lblVHF_19.Text = "Preset 19:"
        Me.lblVHF_19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_18
        '
        Me.lblVHF_18.Location = New System.Drawing.Point(10, 429)
        Me.lblVHF_18.Name = "lblVHF_18"
        Me.lblVHF_18.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_18.TabIndex = 17
        Me.lblVHF_18.Text = "Preset 18:"
        Me.lblVHF_18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_17
        '
        Me.lblVHF_17.Location = New System.Drawing.Point(10, 407)
        Me.lblVHF_17.Name = "lblVHF_17"
        Me.lblVHF_17.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_17.TabIndex = 16
        Me.lblVHF_17.Text = "Preset 17:"
        Me.lblVHF_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_16
        '
        Me.lblVHF_16.Location = New System.Drawing.Point(10, 385)
        Me.lblVHF_16.Name = "lblVHF_16"
        Me.lblVHF_16.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_16.TabIndex = 15
        Me.lblVHF_16.Text = "Preset 16:"
        Me.lblVHF_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_15
        '
        Me.lblVHF_15.Location = New System.Drawing.Point(10, 363)
        Me.lblVHF_15.Name = "lblVHF_15"
        Me.lblVHF_15.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_15.TabIndex = 14
        Me.lblVHF_15.Text = "Preset 15:"
        Me.lblVHF_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_14
        '
        Me.lblVHF_14.Location = New System.Drawing.Point(10, 341)
        Me.lblVHF_14.Name = "lblVHF_14"
        Me.lblVHF_14.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_14.TabIndex = 13
        Me.lblVHF_14.Text = "Preset 14:"
        Me.lblVHF_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_13
        '
        Me.lblVHF_13.Location = New System.Drawing.Point(10, 319)
        Me.lblVHF_13.Name = "lblVHF_13"
        Me.lblVHF_13.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_13.TabIndex = 12
        Me.lblVHF_13.Text = "Preset 13:"
        Me.lblVHF_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_12
        '
        Me.lblVHF_12.Location = New System.Drawing.Point(10, 297)
        Me.lblVHF_12.Name = "lblVHF_12"
        Me.lblVHF_12.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_12.TabIndex = 11
        Me.lblVHF_12.Text = "Preset 12:"
        Me.lblVHF_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_11
        '
        Me.lblVHF_11.Location = New System.Drawing.Point(10, 275)
        Me.lblVHF_11.Name = "lblVHF_11"
        Me.lblVHF_11.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_11.TabIndex = 10
        Me.lblVHF_11.Text = "Preset 11:"
        Me.lblVHF_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_10
        '
        Me.lblVHF_10.Location = New System.Drawing.Point(10, 253)
        Me.lblVHF_10.Name = "lblVHF_10"
        Me.lblVHF_10.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_10.TabIndex = 9
        Me.lblVHF_10.Text = "Preset 10:"
        Me.lblVHF_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_9
        '
        Me.lblVHF_9.Location = New System.Drawing.Point(10, 231)
        Me.lblVHF_9.Name = "lblVHF_9"
        Me.lblVHF_9.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_9.TabIndex = 8
        Me.lblVHF_9.Text = "Preset 9:"
        Me.lblVHF_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_8
        '
        Me.lblVHF_8.Location = New System.Drawing.Point(10, 209)
        Me.lblVHF_8.Name = "lblVHF_8"
        Me.lblVHF_8.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_8.TabIndex = 7
        Me.lblVHF_8.Text = "Preset 8:"
        Me.lblVHF_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_7
        '
        Me.lblVHF_7.Location = New System.Drawing.Point(10, 187)
        Me.lblVHF_7.Name = "lblVHF_7"
        Me.lblVHF_7.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_7.TabIndex = 6
        Me.lblVHF_7.Text = "Preset 7:"
        Me.lblVHF_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_6
        '
        Me.lblVHF_6.Location = New System.Drawing.Point(10, 165)
        Me.lblVHF_6.Name = "lblVHF_6"
        Me.lblVHF_6.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_6.TabIndex = 5
        Me.lblVHF_6.Text = "Preset 6:"
        Me.lblVHF_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_5
        '
        Me.lblVHF_5.Location = New System.Drawing.Point(10, 143)
        Me.lblVHF_5.Name = "lblVHF_5"
        Me.lblVHF_5.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_5.TabIndex = 4
        Me.lblVHF_5.Text = "Preset 5:"
        Me.lblVHF_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_4
        '
        Me.lblVHF_4.Location = New System.Drawing.Point(10, 121)
        Me.lblVHF_4.Name = "lblVHF_4"
        Me.lblVHF_4.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_4.TabIndex = 3
        Me.lblVHF_4.Text = "Preset 4:"
        Me.lblVHF_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_3
        '
        Me.lblVHF_3.Location = New System.Drawing.Point(10, 99)
        Me.lblVHF_3.Name = "lblVHF_3"
        Me.lblVHF_3.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_3.TabIndex = 2
        Me.lblVHF_3.Text = "Preset 3:"
        Me.lblVHF_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_2
        '
        Me.lblVHF_2.Location = New System.Drawing.Point(10, 77)
        Me.lblVHF_2.Name = "lblVHF_2"
        Me.lblVHF_2.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_2.TabIndex = 1
        Me.lblVHF_2.Text = "Preset 2:"
        Me.lblVHF_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVHF_1
        '
        Me.lblVHF_1.Location = New System.Drawing.Point(10, 55)
        Me.lblVHF_1.Name = "lblVHF_1"
        Me.lblVHF_1.Size = New System.Drawing.Size(68, 14)
        Me.lblVHF_1.TabIndex = 0
        Me.lblVHF_1.Text = "Preset 1:"
        Me.lblVHF_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpUHF
        '
        Me.grpUHF.BackColor = System.Drawing.Color.Transparent
        Me.grpUHF.Controls.Add(Me.txtComm1_Comment)
        Me.grpUHF.Controls.Add(Me.lblUhfComments)
        Me.grpUHF.Controls.Add(Me.txtUHF_20)
        Me.grpUHF.Controls.Add(Me.txtUHF_19)
        Me.grpUHF.Controls.Add(Me.txtUHF_18)
        Me.grpUHF.Controls.Add(Me.txtUHF_17)
        Me.grpUHF.Controls.Add(Me.txtUHF_16)
        Me.grpUHF.Controls.Add(Me.txtUHF_15)
        Me.grpUHF.Controls.Add(Me.txtUHF_14)
        Me.grpUHF.Controls.Add(Me.txtUHF_13)
        Me.grpUHF.Controls.Add(Me.txtUHF_12)
        Me.grpUHF.Controls.Add(Me.txtUHF_11)
        Me.grpUHF.Controls.Add(Me.txtUHF_10)
        Me.grpUHF.Controls.Add(Me.txtUHF_9)
        Me.grpUHF.Controls.Add(Me.txtUHF_8)
        Me.grpUHF.Controls.Add(Me.txtUHF_7)
        Me.grpUHF.Controls.Add(Me.txtUHF_6)
        Me.grpUHF.Controls.Add(Me.txtUHF_5)
        Me.grpUHF.Controls.Add(Me.txtUHF_4)
        Me.grpUHF.Controls.Add(Me.txtUHF_3)
        Me.grpUHF.Controls.Add(Me.txtUHF_2)
        Me.grpUHF.Controls.Add(Me.txtUHF_1)
        Me.grpUHF.Controls.Add(Me.lblPreset_1)
        Me.grpUHF.Controls.Add(Me.cboPreset_1)
        Me.grpUHF.Controls.Add(Me.btnUHF_20)
        Me.grpUHF.Controls.Add(Me.btnUHF_19)
        Me.grpUHF.Controls.Add(Me.btnUHF_18)
        Me.grpUHF.Controls.Add(Me.btnUHF_17)
        Me.grpUHF.Controls.Add(Me.btnUHF_16)
        Me.grpUHF.Controls.Add(Me.btnUHF_15)
        Me.grpUHF.Controls.Add(Me.btnUHF_14)
        Me.grpUHF.Controls.Add(Me.btnUHF_13)
        Me.grpUHF.Controls.Add(Me.btnUHF_12)
        Me.grpUHF.Controls.Add(Me.btnUHF_11)
        Me.grpUHF.Controls.Add(Me.btnUHF_10)
        Me.grpUHF.Controls.Add(Me.btnUHF_9)
        Me.grpUHF.Controls.Add(Me.btnUHF_8)
        Me.grpUHF.Controls.Add(Me.btnUHF_7)
        Me.grpUHF.Controls.Add(Me.btnUHF_6)
        Me.grpUHF.Controls.Add(Me.btnUHF_5)
        Me.grpUHF.Controls.Add(Me.btnUHF_4)
        Me.grpUHF.Controls.Add(Me.btnUHF_3)
        Me.grpUHF.Controls.Add(Me.btnUHF_2)
        Me.grpUHF.Controls.Add(Me.btnUHF_1)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_20)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_19)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_18)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_17)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_16)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_15)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_14)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_13)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_12)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_11)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_10)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_9)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_8)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_7)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_6)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_5)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_4)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_3)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_2)
        Me.grpUHF.Controls.Add(Me.lblUHF_Val_1)
        Me.grpUHF.Controls.Add(Me.lblUHF_20)
        Me.grpUHF.Controls.Add(Me.lblUHF_19)
        Me.grpUHF.Controls.Add(Me.lblUHF_18)
        Me.grpUHF.Controls.Add(Me.lblUHF_17)
        Me.grpUHF.Controls.Add(Me.lblUHF_16)
        Me.grpUHF.Controls.Add(Me.lblUHF_15)
        Me.grpUHF.Controls.Add(Me.lblUHF_14)
        Me.grpUHF.Controls.Add(Me.lblUHF_13)
        Me.grpUHF.Controls.Add(Me.lblUHF_12)
        Me.grpUHF.Controls.Add(Me.lblUHF_11)
        Me.grpUHF.Controls.Add(Me.lblUHF_10)
        Me.grpUHF.Controls.Add(Me.lblUHF_9)
        Me.grpUHF.Controls.Add(Me.lblUHF_8)
        Me.grpUHF.Controls.Add(Me.lblUHF_7)
        Me.grpUHF.Controls.Add(Me.lblUHF_6)
        Me.grpUHF.Controls.Add(Me.lblUHF_5)
        Me.grpUHF.Controls.Add(Me.lblUHF_4)
        Me.grpUHF.Controls.Add(Me.lblUHF_3)
        Me.grpUHF.Controls.Add(Me.lblUHF_2)
        Me.grpUHF.Controls.Add(Me.lblUHF_1)
        Me.grpUHF.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grpUHF.ForeColor = System.Drawing.Color.White
        Me.grpUHF.Location = New System.Drawing.Point(12, 40)
        Me.grpUHF.Name = "grpUHF"
        Me.grpUHF.Size = New System.Drawing.Size(336, 500)
        Me.grpUHF.TabIndex = 2
        Me.grpUHF.TabStop = False
        Me.grpUHF.Text = "COMM 1 - UHF"
        '
        'txtComm1_Comment
        '
        Me.txtComm1_Comment.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComm1_Comment.ForeColor = System.Drawing.Color.Black
        Me.txtComm1_Comment.Location = New System.Drawing.Point(211, 27)
        Me.txtComm1_Comment.Name = "txtComm1_Comment"
        Me.txtComm1_Comment.Size = New System.Drawing.Size(119, 20)
        Me.txtComm1_Comment.TabIndex = 83
        '
        'lblUhfComments
        '
        Me.lblUhfComments.AutoSize = True
        Me.lblUhfComments.Location = New System.Drawing.Point(234, 9)
        Me.lblUhfComments.Name = "lblUhfComments"
        Me.lblUhfComments.Size = New System.Drawing.Size(71, 16)
        Me.lblUhfComments.TabIndex = 82
        Me.lblUhfComments.Text = "Comments"
        '
        'txtUHF_20
        '
        Me.txtUHF_20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_20.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_20.Location = New System.Drawing.Point(211, 473)
        Me.txtUHF_20.Name = "txtUHF_20"
        Me.txtUHF_20.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_20.TabIndex = 81
        '
        'txtUHF_19
        '
        Me.txtUHF_19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_19.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_19.Location = New System.Drawing.Point(211, 451)
        Me.txtUHF_19.Name = "txtUHF_19"
        Me.txtUHF_19.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_19.TabIndex = 80
        '
        'txtUHF_18
        '
        Me.txtUHF_18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_18.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_18.Location = New System.Drawing.Point(211, 429)
        Me.txtUHF_18.Name = "txtUHF_18"
        Me.txtUHF_18.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_18.TabIndex = 79
        '
        'txtUHF_17
        '
        Me.txtUHF_17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_17.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_17.Location = New System.Drawing.Point(211, 407)
        Me.txtUHF_17.Name = "txtUHF_17"
        Me.txtUHF_17.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_17.TabIndex = 78
        '
        'txtUHF_16
        '
        Me.txtUHF_16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_16.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_16.Location = New System.Drawing.Point(211, 385)
        Me.txtUHF_16.Name = "txtUHF_16"
        Me.txtUHF_16.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_16.TabIndex = 77
        '
        'txtUHF_15
        '
        Me.txtUHF_15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_15.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_15.Location = New System.Drawing.Point(211, 363)
        Me.txtUHF_15.Name = "txtUHF_15"
        Me.txtUHF_15.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_15.TabIndex = 76
        '
        'txtUHF_14
        '
        Me.txtUHF_14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_14.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_14.Location = New System.Drawing.Point(211, 341)
        Me.txtUHF_14.Name = "txtUHF_14"
        Me.txtUHF_14.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_14.TabIndex = 75
        '
        'txtUHF_13
        '
        Me.txtUHF_13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_13.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_13.Location = New System.Drawing.Point(211, 319)
        Me.txtUHF_13.Name = "txtUHF_13"
        Me.txtUHF_13.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_13.TabIndex = 74
        '
        'txtUHF_12
        '
        Me.txtUHF_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_12.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_12.Location = New System.Drawing.Point(211, 297)
        Me.txtUHF_12.Name = "txtUHF_12"
        Me.txtUHF_12.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_12.TabIndex = 73
        '
        'txtUHF_11
        '
        Me.txtUHF_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_11.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_11.Location = New System.Drawing.Point(211, 275)
        Me.txtUHF_11.Name = "txtUHF_11"
        Me.txtUHF_11.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_11.TabIndex = 72
        '
        'txtUHF_10
        '
        Me.txtUHF_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_10.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_10.Location = New System.Drawing.Point(211, 253)
        Me.txtUHF_10.Name = "txtUHF_10"
        Me.txtUHF_10.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_10.TabIndex = 71
        '
        'txtUHF_9
        '
        Me.txtUHF_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_9.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_9.Location = New System.Drawing.Point(211, 231)
        Me.txtUHF_9.Name = "txtUHF_9"
        Me.txtUHF_9.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_9.TabIndex = 70
        '
        'txtUHF_8
        '
        Me.txtUHF_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_8.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_8.Location = New System.Drawing.Point(211, 209)
        Me.txtUHF_8.Name = "txtUHF_8"
        Me.txtUHF_8.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_8.TabIndex = 69
        '
        'txtUHF_7
        '
        Me.txtUHF_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_7.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_7.Location = New System.Drawing.Point(211, 187)
        Me.txtUHF_7.Name = "txtUHF_7"
        Me.txtUHF_7.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_7.TabIndex = 68
        '
        'txtUHF_6
        '
        Me.txtUHF_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_6.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_6.Location = New System.Drawing.Point(211, 165)
        Me.txtUHF_6.Name = "txtUHF_6"
        Me.txtUHF_6.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_6.TabIndex = 67
        '
        'txtUHF_5
        '
        Me.txtUHF_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_5.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_5.Location = New System.Drawing.Point(211, 143)
        Me.txtUHF_5.Name = "txtUHF_5"
        Me.txtUHF_5.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_5.TabIndex = 66
        '
        'txtUHF_4
        '
        Me.txtUHF_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_4.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_4.Location = New System.Drawing.Point(211, 121)
        Me.txtUHF_4.Name = "txtUHF_4"
        Me.txtUHF_4.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_4.TabIndex = 65
        '
        'txtUHF_3
        '
        Me.txtUHF_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_3.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_3.Location = New System.Drawing.Point(211, 99)
        Me.txtUHF_3.Name = "txtUHF_3"
        Me.txtUHF_3.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_3.TabIndex = 64
        '
        'txtUHF_2
        '
        Me.txtUHF_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_2.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_2.Location = New System.Drawing.Point(211, 77)
        Me.txtUHF_2.Name = "txtUHF_2"
        Me.txtUHF_2.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_2.TabIndex = 63
        '
        'txtUHF_1
        '
        Me.txtUHF_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUHF_1.ForeColor = System.Drawing.Color.Black
        Me.txtUHF_1.Location = New System.Drawing.Point(211, 55)
        Me.txtUHF_1.Name = "txtUHF_1"
        Me.txtUHF_1.Size = New System.Drawing.Size(119, 20)
        Me.txtUHF_1.TabIndex = 62
        '
        'lblPreset_1
        '
        Me.lblPreset_1.AutoSize = True
        Me.lblPreset_1.Location = New System.Drawing.Point(75, 28)
        Me.lblPreset_1.Name = "lblPreset_1"
        Me.lblPreset_1.Size = New System.Drawing.Size(64, 16)
        Me.lblPreset_1.TabIndex = 61
        Me.lblPreset_1.Text = "COMM 1:"
        '
        'cboPreset_1
        '
        Me.cboPreset_1.FormattingEnabled = True
        Me.cboPreset_1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cboPreset_1.Location = New System.Drawing.Point(139, 25)
        Me.cboPreset_1.Name = "cboPreset_1"
        Me.cboPreset_1.Size = New System.Drawing.Size(41, 24)
        Me.cboPreset_1.TabIndex = 60
        Me.cboPreset_1.Text = "0"
        '
        'btnUHF_20
        '
        Me.btnUHF_20.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_20.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_20.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_20.Location = New System.Drawing.Point(135, 471)
        Me.btnUHF_20.Name = "btnUHF_20"
        Me.btnUHF_20.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_20.TabIndex = 59
        Me.btnUHF_20.Text = "Change 20"
        Me.btnUHF_20.UseVisualStyleBackColor = False
        '
        'btnUHF_19
        '
        Me.btnUHF_19.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_19.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_19.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_19.Location = New System.Drawing.Point(135, 449)
        Me.btnUHF_19.Name = "btnUHF_19"
        Me.btnUHF_19.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_19.TabIndex = 58
        Me.btnUHF_19.Text = "Change 19"
        Me.btnUHF_19.UseVisualStyleBackColor = False
        '
        'btnUHF_18
        '
        Me.btnUHF_18.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_18.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_18.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_18.Location = New System.Drawing.Point(135, 427)
        Me.btnUHF_18.Name = "btnUHF_18"
        Me.btnUHF_18.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_18.TabIndex = 57
        Me.btnUHF_18.Text = "Change 18"
        Me.btnUHF_18.UseVisualStyleBackColor = False
        '
        'btnUHF_17
        '
        Me.btnUHF_17.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_17.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_17.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_17.Location = New System.Drawing.Point(135, 405)
        Me.btnUHF_17.Name = "btnUHF_17"
        Me.btnUHF_17.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_17.TabIndex = 56
        Me.btnUHF_17.Text = "Change 17"
        Me.btnUHF_17.UseVisualStyleBackColor = False
        '
        'btnUHF_16
        '
        Me.btnUHF_16.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_16.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_16.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_16.Location = New System.Drawing.Point(135, 383)
        Me.btnUHF_16.Name = "btnUHF_16"
        Me.btnUHF_16.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_16.TabIndex = 55
        Me.btnUHF_16.Text = "Change 16"
        Me.btnUHF_16.UseVisualStyleBackColor = False
        '
        'btnUHF_15
        '
        Me.btnUHF_15.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_15.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_15.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_15.Location = New System.Drawing.Point(135, 361)
        Me.btnUHF_15.Name = "btnUHF_15"
        Me.btnUHF_15.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_15.TabIndex = 54
        Me.btnUHF_15.Text = "Change 15"
        Me.btnUHF_15.UseVisualStyleBackColor = False
        '
        'btnUHF_14
        '
        Me.btnUHF_14.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_14.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_14.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_14.Location = New System.Drawing.Point(135, 339)
        Me.btnUHF_14.Name = "btnUHF_14"
        Me.btnUHF_14.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_14.TabIndex = 53
        Me.btnUHF_14.Text = "Change 14"
        Me.btnUHF_14.UseVisualStyleBackColor = False
        '
        'btnUHF_13
        '
        Me.btnUHF_13.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_13.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_13.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_13.Location = New System.Drawing.Point(135, 317)
        Me.btnUHF_13.Name = "btnUHF_13"
        Me.btnUHF_13.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_13.TabIndex = 52
        Me.btnUHF_13.Text = "Change 13"
        Me.btnUHF_13.UseVisualStyleBackColor = False
        '
        'btnUHF_12
        '
        Me.btnUHF_12.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_12.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_12.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_12.Location = New System.Drawing.Point(135, 295)
        Me.btnUHF_12.Name = "btnUHF_12"
        Me.btnUHF_12.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_12.TabIndex = 51
        Me.btnUHF_12.Text = "Change 12"
        Me.btnUHF_12.UseVisualStyleBackColor = False
        '
        'btnUHF_11
        '
        Me.btnUHF_11.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_11.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_11.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_11.Location = New System.Drawing.Point(135, 273)
        Me.btnUHF_11.Name = "btnUHF_11"
        Me.btnUHF_11.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_11.TabIndex = 50
        Me.btnUHF_11.Text = "Change 11"
        Me.btnUHF_11.UseVisualStyleBackColor = False
        '
        'btnUHF_10
        '
        Me.btnUHF_10.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_10.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_10.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_10.Location = New System.Drawing.Point(135, 251)
        Me.btnUHF_10.Name = "btnUHF_10"
        Me.btnUHF_10.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_10.TabIndex = 49
        Me.btnUHF_10.Text = "Change 10"
        Me.btnUHF_10.UseVisualStyleBackColor = False
        '
        'btnUHF_9
        '
        Me.btnUHF_9.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_9.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_9.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_9.Location = New System.Drawing.Point(135, 229)
        Me.btnUHF_9.Name = "btnUHF_9"
        Me.btnUHF_9.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_9.TabIndex = 48
        Me.btnUHF_9.Text = "Change 9"
        Me.btnUHF_9.UseVisualStyleBackColor = False
        '
        'btnUHF_8
        '
        Me.btnUHF_8.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_8.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_8.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_8.Location = New System.Drawing.Point(135, 207)
        Me.btnUHF_8.Name = "btnUHF_8"
        Me.btnUHF_8.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_8.TabIndex = 47
        Me.btnUHF_8.Text = "Change 8"
        Me.btnUHF_8.UseVisualStyleBackColor = False
        '
        'btnUHF_7
        '
        Me.btnUHF_7.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_7.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_7.Location = New System.Drawing.Point(135, 185)
        Me.btnUHF_7.Name = "btnUHF_7"
        Me.btnUHF_7.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_7.TabIndex = 46
        Me.btnUHF_7.Text = "Change 7"
        Me.btnUHF_7.UseVisualStyleBackColor = False
        '
        'btnUHF_6
        '
        Me.btnUHF_6.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_6.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_6.Location = New System.Drawing.Point(135, 163)
        Me.btnUHF_6.Name = "btnUHF_6"
        Me.btnUHF_6.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_6.TabIndex = 45
        Me.btnUHF_6.Text = "Change 6"
        Me.btnUHF_6.UseVisualStyleBackColor = False
        '
        'btnUHF_5
        '
        Me.btnUHF_5.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_5.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_5.Location = New System.Drawing.Point(135, 141)
        Me.btnUHF_5.Name = "btnUHF_5"
        Me.btnUHF_5.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_5.TabIndex = 44
        Me.btnUHF_5.Text = "Change 5"
        Me.btnUHF_5.UseVisualStyleBackColor = False
        '
        'btnUHF_4
        '
        Me.btnUHF_4.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_4.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_4.Location = New System.Drawing.Point(135, 119)
        Me.btnUHF_4.Name = "btnUHF_4"
        Me.btnUHF_4.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_4.TabIndex = 43
        Me.btnUHF_4.Text = "Change 4"
        Me.btnUHF_4.UseVisualStyleBackColor = False
        '
        'btnUHF_3
        '
        Me.btnUHF_3.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_3.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_3.Location = New System.Drawing.Point(135, 97)
        Me.btnUHF_3.Name = "btnUHF_3"
        Me.btnUHF_3.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_3.TabIndex = 42
        Me.btnUHF_3.Text = "Change 3"
        Me.btnUHF_3.UseVisualStyleBackColor = False
        '
        'btnUHF_2
        '
        Me.btnUHF_2.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_2.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_2.Location = New System.Drawing.Point(135, 75)
        Me.btnUHF_2.Name = "btnUHF_2"
        Me.btnUHF_2.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_2.TabIndex = 41
        Me.btnUHF_2.Text = "Change 2"
        Me.btnUHF_2.UseVisualStyleBackColor = False
        '
        'btnUHF_1
        '
        Me.btnUHF_1.BackColor = System.Drawing.Color.Silver
        Me.btnUHF_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUHF_1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnUHF_1.ForeColor = System.Drawing.Color.Black
        Me.btnUHF_1.Location = New System.Drawing.Point(135, 53)
        Me.btnUHF_1.Name = "btnUHF_1"
        Me.btnUHF_1.Size = New System.Drawing.Size(70, 22)
        Me.btnUHF_1.TabIndex = 40
        Me.btnUHF_1.Text = "Change 1"
        Me.btnUHF_1.UseVisualStyleBackColor = False
        '
        'lblUHF_Val_20
        '
        Me.lblUHF_Val_20.Location = New System.Drawing.Point(74, 473)
        Me.lblUHF_Val_20.Name = "lblUHF_Val_20"
        Me.lblUHF_Val_20.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_20.TabIndex = 39
        Me.lblUHF_Val_20.Text = "280.500"
        '
        'lblUHF_Val_19
        '
        Me.lblUHF_Val_19.Location = New System.Drawing.Point(74, 451)
        Me.lblUHF_Val_19.Name = "lblUHF_Val_19"
        Me.lblUHF_Val_19.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_19.TabIndex = 38
        Me.lblUHF_Val_19.Text = "339.100"
        '
        'lblUHF_Val_18
        '
        Me.lblUHF_Val_18.Location = New System.Drawing.Point(74, 429)
        Me.lblUHF_Val_18.Name = "lblUHF_Val_18"
        Me.lblUHF_Val_18.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_18.TabIndex = 37
        Me.lblUHF_Val_18.Text = "324.500"
        '
        'lblUHF_Val_17
        '
        Me.lblUHF_Val_17.Location = New System.Drawing.Point(74, 407)
        Me.lblUHF_Val_17.Name = "lblUHF_Val_17"
        Me.lblUHF_Val_17.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_17.TabIndex = 36
        Me.lblUHF_Val_17.Text = "359.300"
        '
        'lblUHF_Val_16
        '
        Me.lblUHF_Val_16.Location = New System.Drawing.Point(74, 385)
        Me.lblUHF_Val_16.Name = "lblUHF_Val_16"
        Me.lblUHF_Val_16.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_16.TabIndex = 35
        Me.lblUHF_Val_16.Text = "318.100"
        '
        'lblUHF_Val_15
        '
        Me.lblUHF_Val_15.Location = New System.Drawing.Point(74, 363)
        Me.lblUHF_Val_15.Name = "lblUHF_Val_15"
        Me.lblUHF_Val_15.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_15.TabIndex = 34
        Me.lblUHF_Val_15.Text = "354.000"
        '
        'lblUHF_Val_14
        '
        Me.lblUHF_Val_14.Location = New System.Drawing.Point(74, 341)
        Me.lblUHF_Val_14.Name = "lblUHF_Val_14"
        Me.lblUHF_Val_14.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_14.TabIndex = 33
        Me.lblUHF_Val_14.Text = "377.200"
        '
        'lblUHF_Val_13
        '
        Me.lblUHF_Val_13.Location = New System.Drawing.Point(74, 319)
        Me.lblUHF_Val_13.Name = "lblUHF_Val_13"
        Me.lblUHF_Val_13.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_13.TabIndex = 32
        Me.lblUHF_Val_13.Text = "307.300"
        '
        'lblUHF_Val_12
        '
        Me.lblUHF_Val_12.Location = New System.Drawing.Point(74, 297)
        Me.lblUHF_Val_12.Name = "lblUHF_Val_12"
        Me.lblUHF_Val_12.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_12.TabIndex = 31
        Me.lblUHF_Val_12.Text = "269.100"
        '
        'lblUHF_Val_11
        '
        Me.lblUHF_Val_11.Location = New System.Drawing.Point(74, 275)
        Me.lblUHF_Val_11.Name = "lblUHF_Val_11"
        Me.lblUHF_Val_11.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_11.TabIndex = 30
        Me.lblUHF_Val_11.Text = "354.400"
        '
        'lblUHF_Val_10
        '
        Me.lblUHF_Val_10.Location = New System.Drawing.Point(74, 253)
        Me.lblUHF_Val_10.Name = "lblUHF_Val_10"
        Me.lblUHF_Val_10.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_10.TabIndex = 29
        Me.lblUHF_Val_10.Text = "286.400"
        '
        'lblUHF_Val_9
        '
        Me.lblUHF_Val_9.Location = New System.Drawing.Point(74, 231)
        Me.lblUHF_Val_9.Name = "lblUHF_Val_9"
        Me.lblUHF_Val_9.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_9.TabIndex = 28
        Me.lblUHF_Val_9.Text = "264.600"
        '
        'lblUHF_Val_8
        '
        Me.lblUHF_Val_8.Location = New System.Drawing.Point(74, 209)
        Me.lblUHF_Val_8.Name = "lblUHF_Val_8"
        Me.lblUHF_Val_8.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_8.TabIndex = 27
        Me.lblUHF_Val_8.Text = "292.200"
        '
        'lblUHF_Val_7
        '
        Me.lblUHF_Val_7.Location = New System.Drawing.Point(74, 187)
        Me.lblUHF_Val_7.Name = "lblUHF_Val_7"
        Me.lblUHF_Val_7.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_7.TabIndex = 26
        Me.lblUHF_Val_7.Text = "377.100"
        '
        'lblUHF_Val_6
        '
        Me.lblUHF_Val_6.Location = New System.Drawing.Point(74, 165)
        Me.lblUHF_Val_6.Name = "lblUHF_Val_6"
        Me.lblUHF_Val_6.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_6.TabIndex = 25
        Me.lblUHF_Val_6.Text = "349.000"
        '
        'lblUHF_Val_5
        '
        Me.lblUHF_Val_5.Location = New System.Drawing.Point(74, 143)
        Me.lblUHF_Val_5.Name = "lblUHF_Val_5"
        Me.lblUHF_Val_5.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_5.TabIndex = 24
        Me.lblUHF_Val_5.Text = "279.600"
        '
        'lblUHF_Val_4
        '
        Me.lblUHF_Val_4.Location = New System.Drawing.Point(74, 121)
        Me.lblUHF_Val_4.Name = "lblUHF_Val_4"
        Me.lblUHF_Val_4.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_4.TabIndex = 23
        Me.lblUHF_Val_4.Text = "294.700"
        '
        'lblUHF_Val_3
        '
        Me.lblUHF_Val_3.Location = New System.Drawing.Point(74, 99)
        Me.lblUHF_Val_3.Name = "lblUHF_Val_3"
        Me.lblUHF_Val_3.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_3.TabIndex = 22
        Me.lblUHF_Val_3.Text = "275.800"
        '
        'lblUHF_Val_2
        '
        Me.lblUHF_Val_2.Location = New System.Drawing.Point(74, 77)
        Me.lblUHF_Val_2.Name = "lblUHF_Val_2"
        Me.lblUHF_Val_2.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_2.TabIndex = 21
        Me.lblUHF_Val_2.Text = "381.300"
        '
        'lblUHF_Val_1
        '
        Me.lblUHF_Val_1.Location = New System.Drawing.Point(74, 55)
        Me.lblUHF_Val_1.Name = "lblUHF_Val_1"
        Me.lblUHF_Val_1.Size = New System.Drawing.Size(55, 14)
        Me.lblUHF_Val_1.TabIndex = 20
        Me.lblUHF_Val_1.Text = "297.500"
        '
        'lblUHF_20
        '
        Me.lblUHF_20.Location = New System.Drawing.Point(10, 473)
        Me.lblUHF_20.Name = "lblUHF_20"
        Me.lblUHF_20.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_20.TabIndex = 19
        Me.lblUHF_20.Text = "Preset 20:"
        Me.lblUHF_20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_19
        '
        Me.lblUHF_19.Location = New System.Drawing.Point(10, 451)
        Me.lblUHF_19.Name = "lblUHF_19"
        Me.lblUHF_19.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_19.TabIndex = 18
        Me.lblUHF_19.Text = "Preset 19:"
        Me.lblUHF_19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_18
        '
        Me.lblUHF_18.Location = New System.Drawing.Point(10, 429)
        Me.lblUHF_18.Name = "lblUHF_18"
        Me.lblUHF_18.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_18.TabIndex = 17
        Me.lblUHF_18.Text = "Preset 18:"
        Me.lblUHF_18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_17
        '
        Me.lblUHF_17.Location = New System.Drawing.Point(10, 407)
        Me.lblUHF_17.Name = "lblUHF_17"
        Me.lblUHF_17.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_17.TabIndex = 16
        Me.lblUHF_17.Text = "Preset 17:"
        Me.lblUHF_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_16
        '
        Me.lblUHF_16.Location = New System.Drawing.Point(10, 385)
        Me.lblUHF_16.Name = "lblUHF_16"
        Me.lblUHF_16.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_16.TabIndex = 15
        Me.lblUHF_16.Text = "Preset 16:"
        Me.lblUHF_16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_15
        '
        Me.lblUHF_15.Location = New System.Drawing.Point(10, 363)
        Me.lblUHF_15.Name = "lblUHF_15"
        Me.lblUHF_15.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_15.TabIndex = 14
        Me.lblUHF_15.Text = "Preset 15:"
        Me.lblUHF_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_14
        '
        Me.lblUHF_14.Location = New System.Drawing.Point(10, 341)
        Me.lblUHF_14.Name = "lblUHF_14"
        Me.lblUHF_14.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_14.TabIndex = 13
        Me.lblUHF_14.Text = "Preset 14:"
        Me.lblUHF_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_13
        '
        Me.lblUHF_13.Location = New System.Drawing.Point(10, 319)
        Me.lblUHF_13.Name = "lblUHF_13"
        Me.lblUHF_13.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_13.TabIndex = 12
        Me.lblUHF_13.Text = "Preset 13:"
        Me.lblUHF_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_12
        '
        Me.lblUHF_12.Location = New System.Drawing.Point(10, 297)
    End Sub

End Class
