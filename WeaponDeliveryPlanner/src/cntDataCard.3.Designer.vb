Partial Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'txtFuel14
        '
        Me.txtFuel14.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel14.Location = New System.Drawing.Point(356, 503)
        Me.txtFuel14.Name = "txtFuel14"
        Me.txtFuel14.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel14.TabIndex = 73
        '
        'txtFuel13
        '
        Me.txtFuel13.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel13.Location = New System.Drawing.Point(356, 487)
        Me.txtFuel13.Name = "txtFuel13"
        Me.txtFuel13.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel13.TabIndex = 72
        '
        'txtFuel12
        '
        Me.txtFuel12.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel12.Location = New System.Drawing.Point(356, 471)
        Me.txtFuel12.Name = "txtFuel12"
        Me.txtFuel12.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel12.TabIndex = 71
        '
        'txtFuel11
        '
        Me.txtFuel11.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel11.Location = New System.Drawing.Point(356, 456)
        Me.txtFuel11.Name = "txtFuel11"
        Me.txtFuel11.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel11.TabIndex = 70
        '
        'txtFuel10
        '
        Me.txtFuel10.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel10.Location = New System.Drawing.Point(356, 440)
        Me.txtFuel10.Name = "txtFuel10"
        Me.txtFuel10.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel10.TabIndex = 69
        '
        'txtFuel9
        '
        Me.txtFuel9.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel9.Location = New System.Drawing.Point(356, 424)
        Me.txtFuel9.Name = "txtFuel9"
        Me.txtFuel9.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel9.TabIndex = 68
        '
        'txtFuel8
        '
        Me.txtFuel8.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel8.Location = New System.Drawing.Point(356, 408)
        Me.txtFuel8.Name = "txtFuel8"
        Me.txtFuel8.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel8.TabIndex = 67
        '
        'txtFuel7
        '
        Me.txtFuel7.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel7.Location = New System.Drawing.Point(356, 393)
        Me.txtFuel7.Name = "txtFuel7"
        Me.txtFuel7.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel7.TabIndex = 66
        '
        'txtFuel6
        '
        Me.txtFuel6.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel6.Location = New System.Drawing.Point(356, 377)
        Me.txtFuel6.Name = "txtFuel6"
        Me.txtFuel6.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel6.TabIndex = 65
        '
        'txtFuel5
        '
        Me.txtFuel5.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel5.Location = New System.Drawing.Point(356, 361)
        Me.txtFuel5.Name = "txtFuel5"
        Me.txtFuel5.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel5.TabIndex = 64
        '
        'txtFuel4
        '
        Me.txtFuel4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel4.Location = New System.Drawing.Point(356, 345)
        Me.txtFuel4.Name = "txtFuel4"
        Me.txtFuel4.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel4.TabIndex = 63
        '
        'txtFuel3
        '
        Me.txtFuel3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel3.Location = New System.Drawing.Point(356, 330)
        Me.txtFuel3.Name = "txtFuel3"
        Me.txtFuel3.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel3.TabIndex = 62
        '
        'txtFuel2
        '
        Me.txtFuel2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel2.Location = New System.Drawing.Point(356, 314)
        Me.txtFuel2.Name = "txtFuel2"
        Me.txtFuel2.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel2.TabIndex = 61
        '
        'txtFuel1
        '
        Me.txtFuel1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFuel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFuel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFuel1.Location = New System.Drawing.Point(356, 299)
        Me.txtFuel1.Name = "txtFuel1"
        Me.txtFuel1.Size = New System.Drawing.Size(41, 13)
        Me.txtFuel1.TabIndex = 60
        '
        'txtWing4_Lsr
        '
        Me.txtWing4_Lsr.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing4_Lsr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing4_Lsr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing4_Lsr.Location = New System.Drawing.Point(356, 172)
        Me.txtWing4_Lsr.Name = "txtWing4_Lsr"
        Me.txtWing4_Lsr.Size = New System.Drawing.Size(41, 13)
        Me.txtWing4_Lsr.TabIndex = 26
        '
        'txtElement_lsr
        '
        Me.txtElement_lsr.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtElement_lsr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtElement_lsr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElement_lsr.Location = New System.Drawing.Point(356, 157)
        Me.txtElement_lsr.Name = "txtElement_lsr"
        Me.txtElement_lsr.Size = New System.Drawing.Size(41, 13)
        Me.txtElement_lsr.TabIndex = 25
        '
        'txtWing1_Lsr
        '
        Me.txtWing1_Lsr.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWing1_Lsr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWing1_Lsr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWing1_Lsr.Location = New System.Drawing.Point(356, 141)
        Me.txtWing1_Lsr.Name = "txtWing1_Lsr"
        Me.txtWing1_Lsr.Size = New System.Drawing.Size(41, 13)
        Me.txtWing1_Lsr.TabIndex = 24
        '
        'txtLead_Lsr
        '
        Me.txtLead_Lsr.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLead_Lsr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLead_Lsr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLead_Lsr.Location = New System.Drawing.Point(356, 126)
        Me.txtLead_Lsr.Name = "txtLead_Lsr"
        Me.txtLead_Lsr.Size = New System.Drawing.Size(41, 13)
        Me.txtLead_Lsr.TabIndex = 23
        '
        'lblAC1
        '
        Me.lblAC1.AutoEllipsis = True
        Me.lblAC1.BackColor = System.Drawing.Color.Transparent
        Me.lblAC1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC1.Location = New System.Drawing.Point(103, 204)
        Me.lblAC1.Name = "lblAC1"
        Me.lblAC1.Size = New System.Drawing.Size(78, 12)
        Me.lblAC1.TabIndex = 106
        Me.lblAC1.Text = "AC1"
        Me.lblAC1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblHdg24
        '
        Me.lblHdg24.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg24.Location = New System.Drawing.Point(180, 661)
        Me.lblHdg24.Name = "lblHdg24"
        Me.lblHdg24.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg24.TabIndex = 306
        Me.lblHdg24.Text = "lblHdg24"
        Me.lblHdg24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg23
        '
        Me.lblHdg23.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg23.Location = New System.Drawing.Point(180, 645)
        Me.lblHdg23.Name = "lblHdg23"
        Me.lblHdg23.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg23.TabIndex = 305
        Me.lblHdg23.Text = "lblHdg23"
        Me.lblHdg23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg22
        '
        Me.lblHdg22.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg22.Location = New System.Drawing.Point(180, 630)
        Me.lblHdg22.Name = "lblHdg22"
        Me.lblHdg22.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg22.TabIndex = 304
        Me.lblHdg22.Text = "lblHdg22"
        Me.lblHdg22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg21
        '
        Me.lblHdg21.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg21.Location = New System.Drawing.Point(180, 613)
        Me.lblHdg21.Name = "lblHdg21"
        Me.lblHdg21.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg21.TabIndex = 303
        Me.lblHdg21.Text = "lblHdg21"
        Me.lblHdg21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg20
        '
        Me.lblHdg20.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg20.Location = New System.Drawing.Point(180, 598)
        Me.lblHdg20.Name = "lblHdg20"
        Me.lblHdg20.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg20.TabIndex = 302
        Me.lblHdg20.Text = "lblHdg20"
        Me.lblHdg20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg19
        '
        Me.lblHdg19.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg19.Location = New System.Drawing.Point(180, 582)
        Me.lblHdg19.Name = "lblHdg19"
        Me.lblHdg19.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg19.TabIndex = 301
        Me.lblHdg19.Text = "lblHdg19"
        Me.lblHdg19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg18
        '
        Me.lblHdg18.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg18.Location = New System.Drawing.Point(180, 567)
        Me.lblHdg18.Name = "lblHdg18"
        Me.lblHdg18.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg18.TabIndex = 300
        Me.lblHdg18.Text = "lblHdg18"
        Me.lblHdg18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg17
        '
        Me.lblHdg17.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg17.Location = New System.Drawing.Point(180, 551)
        Me.lblHdg17.Name = "lblHdg17"
        Me.lblHdg17.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg17.TabIndex = 299
        Me.lblHdg17.Text = "lblHdg17"
        Me.lblHdg17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg16
        '
        Me.lblHdg16.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg16.Location = New System.Drawing.Point(180, 535)
        Me.lblHdg16.Name = "lblHdg16"
        Me.lblHdg16.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg16.TabIndex = 298
        Me.lblHdg16.Text = "lblHdg16"
        Me.lblHdg16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg15
        '
        Me.lblHdg15.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg15.Location = New System.Drawing.Point(180, 519)
        Me.lblHdg15.Name = "lblHdg15"
        Me.lblHdg15.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg15.TabIndex = 297
        Me.lblHdg15.Text = "lblHdg15"
        Me.lblHdg15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg14
        '
        Me.lblHdg14.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg14.Location = New System.Drawing.Point(180, 503)
        Me.lblHdg14.Name = "lblHdg14"
        Me.lblHdg14.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg14.TabIndex = 296
        Me.lblHdg14.Text = "lblHdg14"
        Me.lblHdg14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg13
        '
        Me.lblHdg13.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg13.Location = New System.Drawing.Point(180, 487)
        Me.lblHdg13.Name = "lblHdg13"
        Me.lblHdg13.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg13.TabIndex = 295
        Me.lblHdg13.Text = "lblHdg13"
        Me.lblHdg13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg12
        '
        Me.lblHdg12.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg12.Location = New System.Drawing.Point(180, 471)
        Me.lblHdg12.Name = "lblHdg12"
        Me.lblHdg12.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg12.TabIndex = 294
        Me.lblHdg12.Text = "lblHdg12"
        Me.lblHdg12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg11
        '
        Me.lblHdg11.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg11.Location = New System.Drawing.Point(180, 456)
        Me.lblHdg11.Name = "lblHdg11"
        Me.lblHdg11.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg11.TabIndex = 293
        Me.lblHdg11.Text = "lblHdg11"
        Me.lblHdg11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg10
        '
        Me.lblHdg10.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg10.Location = New System.Drawing.Point(180, 440)
        Me.lblHdg10.Name = "lblHdg10"
        Me.lblHdg10.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg10.TabIndex = 292
        Me.lblHdg10.Text = "lblHdg10"
        Me.lblHdg10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg9
        '
        Me.lblHdg9.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg9.Location = New System.Drawing.Point(180, 424)
        Me.lblHdg9.Name = "lblHdg9"
        Me.lblHdg9.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg9.TabIndex = 291
        Me.lblHdg9.Text = "lblHdg9"
        Me.lblHdg9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg8
        '
        Me.lblHdg8.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg8.Location = New System.Drawing.Point(180, 408)
        Me.lblHdg8.Name = "lblHdg8"
        Me.lblHdg8.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg8.TabIndex = 290
        Me.lblHdg8.Text = "lblHdg8"
        Me.lblHdg8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg7
        '
        Me.lblHdg7.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg7.Location = New System.Drawing.Point(180, 393)
        Me.lblHdg7.Name = "lblHdg7"
        Me.lblHdg7.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg7.TabIndex = 289
        Me.lblHdg7.Text = "lblHdg7"
        Me.lblHdg7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg6
        '
        Me.lblHdg6.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg6.Location = New System.Drawing.Point(180, 377)
        Me.lblHdg6.Name = "lblHdg6"
        Me.lblHdg6.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg6.TabIndex = 288
        Me.lblHdg6.Text = "lblHdg6"
        Me.lblHdg6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg5
        '
        Me.lblHdg5.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg5.Location = New System.Drawing.Point(180, 361)
        Me.lblHdg5.Name = "lblHdg5"
        Me.lblHdg5.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg5.TabIndex = 287
        Me.lblHdg5.Text = "lblHdg5"
        Me.lblHdg5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg4
        '
        Me.lblHdg4.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg4.Location = New System.Drawing.Point(180, 345)
        Me.lblHdg4.Name = "lblHdg4"
        Me.lblHdg4.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg4.TabIndex = 286
        Me.lblHdg4.Text = "lblHdg4"
        Me.lblHdg4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg3
        '
        Me.lblHdg3.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg3.Location = New System.Drawing.Point(180, 330)
        Me.lblHdg3.Name = "lblHdg3"
        Me.lblHdg3.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg3.TabIndex = 285
        Me.lblHdg3.Text = "lblHdg3"
        Me.lblHdg3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg2
        '
        Me.lblHdg2.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg2.Location = New System.Drawing.Point(180, 314)
        Me.lblHdg2.Name = "lblHdg2"
        Me.lblHdg2.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg2.TabIndex = 284
        Me.lblHdg2.Text = "lblHdg2"
        Me.lblHdg2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHdg1
        '
        Me.lblHdg1.BackColor = System.Drawing.Color.Transparent
        Me.lblHdg1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg1.Location = New System.Drawing.Point(180, 299)
        Me.lblHdg1.Name = "lblHdg1"
        Me.lblHdg1.Size = New System.Drawing.Size(40, 12)
        Me.lblHdg1.TabIndex = 283
        Me.lblHdg1.Text = "lblHdg1"
        Me.lblHdg1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtC5_VHF
        '
        Me.txtC5_VHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtC5_VHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC5_VHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5_VHF.Location = New System.Drawing.Point(224, 268)
        Me.txtC5_VHF.Name = "txtC5_VHF"
        Me.txtC5_VHF.Size = New System.Drawing.Size(41, 13)
        Me.txtC5_VHF.TabIndex = 44
        '
        'txtC4_VHF
        '
        Me.txtC4_VHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtC4_VHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC4_VHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC4_VHF.Location = New System.Drawing.Point(224, 252)
        Me.txtC4_VHF.Name = "txtC4_VHF"
        Me.txtC4_VHF.Size = New System.Drawing.Size(41, 13)
        Me.txtC4_VHF.TabIndex = 43
        '
        'txtC3_VHF
        '
        Me.txtC3_VHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtC3_VHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC3_VHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_VHF.Location = New System.Drawing.Point(224, 236)
        Me.txtC3_VHF.Name = "txtC3_VHF"
        Me.txtC3_VHF.Size = New System.Drawing.Size(41, 13)
        Me.txtC3_VHF.TabIndex = 42
        '
        'txtC2_VHF
        '
        Me.txtC2_VHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtC2_VHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC2_VHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_VHF.Location = New System.Drawing.Point(224, 220)
        Me.txtC2_VHF.Name = "txtC2_VHF"
        Me.txtC2_VHF.Size = New System.Drawing.Size(41, 13)
        Me.txtC2_VHF.TabIndex = 41
        '
        'txtC1_VHF
        '
        Me.txtC1_VHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtC1_VHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC1_VHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_VHF.Location = New System.Drawing.Point(224, 204)
        Me.txtC1_VHF.Name = "txtC1_VHF"
        Me.txtC1_VHF.Size = New System.Drawing.Size(41, 13)
        Me.txtC1_VHF.TabIndex = 40
        '
        'txtFAC_Notes
        '
        Me.txtFAC_Notes.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFAC_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFAC_Notes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAC_Notes.Location = New System.Drawing.Point(757, 408)
        Me.txtFAC_Notes.Name = "txtFAC_Notes"
        Me.txtFAC_Notes.Size = New System.Drawing.Size(142, 13)
        Me.txtFAC_Notes.TabIndex = 404
        '
        'txtJSTAR_Notes
        '
        Me.txtJSTAR_Notes.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtJSTAR_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSTAR_Notes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJSTAR_Notes.Location = New System.Drawing.Point(757, 393)
        Me.txtJSTAR_Notes.Name = "txtJSTAR_Notes"
        Me.txtJSTAR_Notes.Size = New System.Drawing.Size(142, 13)
        Me.txtJSTAR_Notes.TabIndex = 399
        '
        'txtAWACS_Notes
        '
        Me.txtAWACS_Notes.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAWACS_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAWACS_Notes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAWACS_Notes.Location = New System.Drawing.Point(757, 377)
        Me.txtAWACS_Notes.Name = "txtAWACS_Notes"
        Me.txtAWACS_Notes.Size = New System.Drawing.Size(142, 13)
        Me.txtAWACS_Notes.TabIndex = 394
        '
        'txtTanker2_Notes
        '
        Me.txtTanker2_Notes.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker2_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker2_Notes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker2_Notes.Location = New System.Drawing.Point(757, 361)
        Me.txtTanker2_Notes.Name = "txtTanker2_Notes"
        Me.txtTanker2_Notes.Size = New System.Drawing.Size(142, 13)
        Me.txtTanker2_Notes.TabIndex = 389
        '
        'txtTanker1_Notes
        '
        Me.txtTanker1_Notes.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker1_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker1_Notes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker1_Notes.Location = New System.Drawing.Point(757, 345)
        Me.txtTanker1_Notes.Name = "txtTanker1_Notes"
        Me.txtTanker1_Notes.Size = New System.Drawing.Size(142, 13)
        Me.txtTanker1_Notes.TabIndex = 384
        '
        'txtFAC_Loc
        '
        Me.txtFAC_Loc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFAC_Loc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFAC_Loc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAC_Loc.Location = New System.Drawing.Point(712, 408)
        Me.txtFAC_Loc.Name = "txtFAC_Loc"
        Me.txtFAC_Loc.Size = New System.Drawing.Size(42, 13)
        Me.txtFAC_Loc.TabIndex = 403
        '
        'txtJSTAR_Loc
        '
        Me.txtJSTAR_Loc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtJSTAR_Loc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSTAR_Loc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJSTAR_Loc.Location = New System.Drawing.Point(712, 393)
        Me.txtJSTAR_Loc.Name = "txtJSTAR_Loc"
        Me.txtJSTAR_Loc.Size = New System.Drawing.Size(42, 13)
        Me.txtJSTAR_Loc.TabIndex = 398
        '
        'txtAWACS_Loc
        '
        Me.txtAWACS_Loc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAWACS_Loc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAWACS_Loc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAWACS_Loc.Location = New System.Drawing.Point(712, 377)
        Me.txtAWACS_Loc.Name = "txtAWACS_Loc"
        Me.txtAWACS_Loc.Size = New System.Drawing.Size(42, 13)
        Me.txtAWACS_Loc.TabIndex = 393
        '
        'txtTanker2_Loc
        '
        Me.txtTanker2_Loc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker2_Loc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker2_Loc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker2_Loc.Location = New System.Drawing.Point(712, 361)
        Me.txtTanker2_Loc.Name = "txtTanker2_Loc"
        Me.txtTanker2_Loc.Size = New System.Drawing.Size(42, 13)
        Me.txtTanker2_Loc.TabIndex = 388
        '
        'txtTanker1_Loc
        '
        Me.txtTanker1_Loc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker1_Loc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker1_Loc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker1_Loc.Location = New System.Drawing.Point(712, 345)
        Me.txtTanker1_Loc.Name = "txtTanker1_Loc"
        Me.txtTanker1_Loc.Size = New System.Drawing.Size(42, 13)
        Me.txtTanker1_Loc.TabIndex = 383
        '
        'txtFAC_UHF
        '
        Me.txtFAC_UHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFAC_UHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFAC_UHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAC_UHF.Location = New System.Drawing.Point(668, 408)
        Me.txtFAC_UHF.Name = "txtFAC_UHF"
        Me.txtFAC_UHF.Size = New System.Drawing.Size(41, 13)
        Me.txtFAC_UHF.TabIndex = 402
        '
        'txtJSTAR_UHF
        '
        Me.txtJSTAR_UHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtJSTAR_UHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSTAR_UHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJSTAR_UHF.Location = New System.Drawing.Point(668, 393)
        Me.txtJSTAR_UHF.Name = "txtJSTAR_UHF"
        Me.txtJSTAR_UHF.Size = New System.Drawing.Size(41, 13)
        Me.txtJSTAR_UHF.TabIndex = 397
        '
        'txtAWACS_UHF
        '
        Me.txtAWACS_UHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAWACS_UHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAWACS_UHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAWACS_UHF.Location = New System.Drawing.Point(668, 377)
        Me.txtAWACS_UHF.Name = "txtAWACS_UHF"
        Me.txtAWACS_UHF.Size = New System.Drawing.Size(41, 13)
        Me.txtAWACS_UHF.TabIndex = 392
        '
        'txtTanker2_UHF
        '
        Me.txtTanker2_UHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker2_UHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker2_UHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker2_UHF.Location = New System.Drawing.Point(668, 361)
        Me.txtTanker2_UHF.Name = "txtTanker2_UHF"
        Me.txtTanker2_UHF.Size = New System.Drawing.Size(41, 13)
        Me.txtTanker2_UHF.TabIndex = 387
        '
        'txtTanker1_UHF
        '
        Me.txtTanker1_UHF.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTanker1_UHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTanker1_UHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTanker1_UHF.Location = New System.Drawing.Point(668, 345)
        Me.txtTanker1_UHF.Name = "txtTanker1_UHF"
        Me.txtTanker1_UHF.Size = New System.Drawing.Size(41, 13)
        Me.txtTanker1_UHF.TabIndex = 382
        '
        'txtFAC_TCN
        '
        Me.txtFAC_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFAC_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFAC_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAC_TCN.Location = New System.Drawing.Point(625, 408)
        Me.txtFAC_TCN.Name = "txtFAC_TCN"
        Me.txtFAC_TCN.Size = New System.Drawing.Size(40, 13)
        Me.txtFAC_TCN.TabIndex = 401
        '
        'txtJSTAR_TCN
        '
        Me.txtJSTAR_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtJSTAR_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSTAR_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJSTAR_TCN.Location = New System.Drawing.Point(625, 393)
        Me.txtJSTAR_TCN.Name = "txtJSTAR_TCN"
        Me.txtJSTAR_TCN.Size = New System.Drawing.Size(40, 13)
        Me.txtJSTAR_TCN.TabIndex = 396
        '
        'txtAWACS_TCN
        '
        Me.txtAWACS_TCN.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAWACS_TCN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAWACS_TCN.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAWACS_TCN.Location = New System.Drawing.Point(625, 377)
        Me.txtAWACS_TCN.Name = "txtAWACS_TCN"
        Me.txtAWACS_TCN.Size = New System.Drawing.Size(40, 13)
        Me.txtAWACS_TCN.TabIndex = 391
        '
        'txtFAC
        '
        Me.txtFAC.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFAC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFAC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAC.Location = New System.Drawing.Point(520, 408)
        Me.txtFAC.Name = "txtFAC"
        Me.txtFAC.Size = New System.Drawing.Size(102, 13)
        Me.txtFAC.TabIndex = 400
        '
        'txtJSTAR
        '
        Me.txtJSTAR.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtJSTAR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSTAR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJSTAR.Location = New System.Drawing.Point(520, 393)
        Me.txtJSTAR.Name = "txtJSTAR"
        Me.txtJSTAR.Size = New System.Drawing.Size(102, 13)
        Me.txtJSTAR.TabIndex = 395
        '
        'txtAWACS
        '
        Me.txtAWACS.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAWACS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAWACS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAWACS.Location = New System.Drawing.Point(520, 377)
        Me.txtAWACS.Name = "txtAWACS"
        Me.txtAWACS.Size = New System.Drawing.Size(102, 13)
        Me.txtAWACS.TabIndex = 390
        '
        'txtSetFuel
        '
        Me.txtSetFuel.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtSetFuel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSetFuel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetFuel.Location = New System.Drawing.Point(852, 63)
        Me.txtSetFuel.Name = "txtSetFuel"
        Me.txtSetFuel.Size = New System.Drawing.Size(46, 13)
        Me.txtSetFuel.TabIndex = 310
        '
        'txtLatLong_Sec
        '
        Me.txtLatLong_Sec.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLatLong_Sec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLatLong_Sec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLatLong_Sec.Location = New System.Drawing.Point(757, 142)
        Me.txtLatLong_Sec.Name = "txtLatLong_Sec"
        Me.txtLatLong_Sec.Size = New System.Drawing.Size(141, 13)
        Me.txtLatLong_Sec.TabIndex = 332
        '
        'txtDMPI_Sec
        '
        Me.txtDMPI_Sec.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtDMPI_Sec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDMPI_Sec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDMPI_Sec.Location = New System.Drawing.Point(757, 126)
        Me.txtDMPI_Sec.Name = "txtDMPI_Sec"
        Me.txtDMPI_Sec.Size = New System.Drawing.Size(141, 13)
        Me.txtDMPI_Sec.TabIndex = 331
        '
        'txtTGT_Sec
        '
        Me.txtTGT_Sec.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTGT_Sec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTGT_Sec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTGT_Sec.Location = New System.Drawing.Point(757, 110)
        Me.txtTGT_Sec.Name = "txtTGT_Sec"
        Me.txtTGT_Sec.Size = New System.Drawing.Size(141, 13)
        Me.txtTGT_Sec.TabIndex = 330
        '
        'txtTGT_Pri
        '
        Me.txtTGT_Pri.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTGT_Pri.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTGT_Pri.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTGT_Pri.Location = New System.Drawing.Point(519, 110)
        Me.txtTGT_Pri.Name = "txtTGT_Pri"
        Me.txtTGT_Pri.Size = New System.Drawing.Size(190, 13)
        Me.txtTGT_Pri.TabIndex = 320
        '
        'lblRefusal
        '
        Me.lblRefusal.BackColor = System.Drawing.Color.White
        Me.lblRefusal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefusal.Location = New System.Drawing.Point(758, 63)
        Me.lblRefusal.Name = "lblRefusal"
        Me.lblRefusal.Size = New System.Drawing.Size(44, 12)
        Me.lblRefusal.TabIndex = 237
        Me.lblRefusal.Text = "160"
        Me.lblRefusal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSolderaP
        '
        Me.lblSolderaP.BackColor = System.Drawing.Color.White
        Me.lblSolderaP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSolderaP.Location = New System.Drawing.Point(758, 79)
        Me.lblSolderaP.Name = "lblSolderaP"
        Me.lblSolderaP.Size = New System.Drawing.Size(44, 12)
        Me.lblSolderaP.TabIndex = 236
        Me.lblSolderaP.Text = "100 %"
        Me.lblSolderaP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBingo
        '
        Me.txtBingo.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBingo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBingo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBingo.Location = New System.Drawing.Point(852, 94)
        Me.txtBingo.Name = "txtBingo"
        Me.txtBingo.Size = New System.Drawing.Size(46, 13)
        Me.txtBingo.TabIndex = 312
        '
        'txtJoker
        '
        Me.txtJoker.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtJoker.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJoker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJoker.Location = New System.Drawing.Point(852, 79)
        Me.txtJoker.Name = "txtJoker"
        Me.txtJoker.Size = New System.Drawing.Size(46, 13)
        Me.txtJoker.TabIndex = 311
        '
        'txtMSL
        '
        Me.txtMSL.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMSL.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMSL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMSL.Location = New System.Drawing.Point(668, 94)
        Me.txtMSL.Name = "txtMSL"
        Me.txtMSL.Size = New System.Drawing.Size(41, 13)
        Me.txtMSL.TabIndex = 301
        '
        'txtALOW
        '
        Me.txtALOW.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtALOW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtALOW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtALOW.Location = New System.Drawing.Point(668, 79)
        Me.txtALOW.Name = "txtALOW"
        Me.txtALOW.Size = New System.Drawing.Size(41, 13)
        Me.txtALOW.TabIndex = 300
        '
        'lblRelSpd
        '
        Me.lblRelSpd.BackColor = System.Drawing.Color.White
        Me.lblRelSpd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelSpd.Location = New System.Drawing.Point(668, 315)
        Me.lblRelSpd.Name = "lblRelSpd"
        Me.lblRelSpd.Size = New System.Drawing.Size(86, 12)
        Me.lblRelSpd.TabIndex = 226
        Me.lblRelSpd.Text = "lblRelSpd"
        Me.lblRelSpd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRelHgt
        '
        Me.lblRelHgt.BackColor = System.Drawing.Color.White
        Me.lblRelHgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelHgt.Location = New System.Drawing.Point(668, 299)
        Me.lblRelHgt.Name = "lblRelHgt"
        Me.lblRelHgt.Size = New System.Drawing.Size(86, 12)
        Me.lblRelHgt.TabIndex = 225
        Me.lblRelHgt.Text = "lblRelHgt"
        Me.lblRelHgt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIngrSpd
        '
        Me.lblIngrSpd.BackColor = System.Drawing.Color.White
        Me.lblIngrSpd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngrSpd.Location = New System.Drawing.Point(519, 315)
        Me.lblIngrSpd.Name = "lblIngrSpd"
        Me.lblIngrSpd.Size = New System.Drawing.Size(98, 12)
        Me.lblIngrSpd.TabIndex = 224
        Me.lblIngrSpd.Text = "lblIngrSpd"
        Me.lblIngrSpd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIngrHgt
        '
        Me.lblIngrHgt.BackColor = System.Drawing.Color.White
        Me.lblIngrHgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngrHgt.Location = New System.Drawing.Point(519, 299)
        Me.lblIngrHgt.Name = "lblIngrHgt"
        Me.lblIngrHgt.Size = New System.Drawing.Size(98, 12)
        Me.lblIngrHgt.TabIndex = 223
        Me.lblIngrHgt.Text = "lblIngrHgt"
        Me.lblIngrHgt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPUPelv
        '
        Me.lblPUPelv.BackColor = System.Drawing.Color.White
        Me.lblPUPelv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPelv.Location = New System.Drawing.Point(713, 283)
        Me.lblPUPelv.Name = "lblPUPelv"
        Me.lblPUPelv.Size = New System.Drawing.Size(42, 12)
        Me.lblPUPelv.TabIndex = 222
        Me.lblPUPelv.Text = "PUP"
        Me.lblPUPelv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPUPrng
        '
        Me.lblPUPrng.BackColor = System.Drawing.Color.White
        Me.lblPUPrng.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPrng.Location = New System.Drawing.Point(713, 268)
        Me.lblPUPrng.Name = "lblPUPrng"
        Me.lblPUPrng.Size = New System.Drawing.Size(42, 12)
        Me.lblPUPrng.TabIndex = 221
        Me.lblPUPrng.Text = "PUP"
        Me.lblPUPrng.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPUPbrg
        '
        Me.lblPUPbrg.BackColor = System.Drawing.Color.White
        Me.lblPUPbrg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPbrg.Location = New System.Drawing.Point(713, 252)
        Me.lblPUPbrg.Name = "lblPUPbrg"
        Me.lblPUPbrg.Size = New System.Drawing.Size(42, 12)
        Me.lblPUPbrg.TabIndex = 220
        Me.lblPUPbrg.Text = "PUP"
        Me.lblPUPbrg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOA2elv
        '
        Me.lblOA2elv.BackColor = System.Drawing.Color.White
        Me.lblOA2elv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2elv.Location = New System.Drawing.Point(668, 283)
        Me.lblOA2elv.Name = "lblOA2elv"
        Me.lblOA2elv.Size = New System.Drawing.Size(40, 12)
        Me.lblOA2elv.TabIndex = 219
        Me.lblOA2elv.Text = "OA2"
        Me.lblOA2elv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOA2rng
        '
        Me.lblOA2rng.BackColor = System.Drawing.Color.White
        Me.lblOA2rng.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2rng.Location = New System.Drawing.Point(668, 268)
        Me.lblOA2rng.Name = "lblOA2rng"
        Me.lblOA2rng.Size = New System.Drawing.Size(40, 12)
        Me.lblOA2rng.TabIndex = 218
        Me.lblOA2rng.Text = "OA2"
        Me.lblOA2rng.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOA2brg
        '
        Me.lblOA2brg.BackColor = System.Drawing.Color.White
        Me.lblOA2brg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2brg.Location = New System.Drawing.Point(668, 252)
        Me.lblOA2brg.Name = "lblOA2brg"
        Me.lblOA2brg.Size = New System.Drawing.Size(40, 12)
        Me.lblOA2brg.TabIndex = 217
        Me.lblOA2brg.Text = "OA2"
        Me.lblOA2brg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOA1elv
        '
        Me.lblOA1elv.BackColor = System.Drawing.Color.White
        Me.lblOA1elv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1elv.Location = New System.Drawing.Point(625, 283)
        Me.lblOA1elv.Name = "lblOA1elv"
        Me.lblOA1elv.Size = New System.Drawing.Size(40, 12)
        Me.lblOA1elv.TabIndex = 216
        Me.lblOA1elv.Text = "OA1"
        Me.lblOA1elv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOA1rng
        '
        Me.lblOA1rng.BackColor = System.Drawing.Color.White
        Me.lblOA1rng.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1rng.Location = New System.Drawing.Point(625, 268)
        Me.lblOA1rng.Name = "lblOA1rng"
        Me.lblOA1rng.Size = New System.Drawing.Size(40, 12)
        Me.lblOA1rng.TabIndex = 215
        Me.lblOA1rng.Text = "OA1"
        Me.lblOA1rng.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOA1brg
        '
        Me.lblOA1brg.BackColor = System.Drawing.Color.White
        Me.lblOA1brg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1brg.Location = New System.Drawing.Point(625, 252)
        Me.lblOA1brg.Name = "lblOA1brg"
        Me.lblOA1brg.Size = New System.Drawing.Size(40, 12)
        Me.lblOA1brg.TabIndex = 214
        Me.lblOA1brg.Text = "OA1"
        Me.lblOA1brg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVIPelv
        '
        Me.lblVIPelv.BackColor = System.Drawing.Color.White
        Me.lblVIPelv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPelv.Location = New System.Drawing.Point(519, 283)
        Me.lblVIPelv.Name = "lblVIPelv"
        Me.lblVIPelv.Size = New System.Drawing.Size(98, 12)
        Me.lblVIPelv.TabIndex = 213
        Me.lblVIPelv.Text = "lblVIPelv"
        Me.lblVIPelv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVIPrng
        '
        Me.lblVIPrng.BackColor = System.Drawing.Color.White
        Me.lblVIPrng.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPrng.Location = New System.Drawing.Point(519, 268)
        Me.lblVIPrng.Name = "lblVIPrng"
        Me.lblVIPrng.Size = New System.Drawing.Size(98, 12)
        Me.lblVIPrng.TabIndex = 212
        Me.lblVIPrng.Text = "lblVIPrng"
        Me.lblVIPrng.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVIPbrg
        '
        Me.lblVIPbrg.BackColor = System.Drawing.Color.White
        Me.lblVIPbrg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPbrg.Location = New System.Drawing.Point(519, 252)
        Me.lblVIPbrg.Name = "lblVIPbrg"
        Me.lblVIPbrg.Size = New System.Drawing.Size(98, 12)
        Me.lblVIPbrg.TabIndex = 211
        Me.lblVIPbrg.Text = "lblVIPbrg"
        Me.lblVIPbrg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDrag
        '
        Me.lblDrag.BackColor = System.Drawing.Color.White
        Me.lblDrag.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDrag.Location = New System.Drawing.Point(669, 63)
        Me.lblDrag.Name = "lblDrag"
        Me.lblDrag.Size = New System.Drawing.Size(40, 12)
        Me.lblDrag.TabIndex = 208
        Me.lblDrag.Text = "100"
        '
        'lblGrossWgt
        '
        Me.lblGrossWgt.BackColor = System.Drawing.Color.White
        Me.lblGrossWgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrossWgt.Location = New System.Drawing.Point(669, 47)
        Me.lblGrossWgt.Name = "lblGrossWgt"
        Me.lblGrossWgt.Size = New System.Drawing.Size(40, 12)
        Me.lblGrossWgt.TabIndex = 207
        Me.lblGrossWgt.Text = "42000"
        '
        'lblSolderaClimb
        '
        Me.lblSolderaClimb.BackColor = System.Drawing.Color.Transparent
        Me.lblSolderaClimb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSolderaClimb.Location = New System.Drawing.Point(756, 94)
        Me.lblSolderaClimb.Name = "lblSolderaClimb"
        Me.lblSolderaClimb.Size = New System.Drawing.Size(50, 12)
        Me.lblSolderaClimb.TabIndex = 206
        Me.lblSolderaClimb.Text = "470/0.84"
        Me.lblSolderaClimb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRotation
        '
        Me.lblRotation.BackColor = System.Drawing.Color.White
        Me.lblRotation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotation.Location = New System.Drawing.Point(758, 47)
        Me.lblRotation.Name = "lblRotation"
        Me.lblRotation.Size = New System.Drawing.Size(44, 12)
        Me.lblRotation.TabIndex = 205
        Me.lblRotation.Text = "150"
        Me.lblRotation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTOFuel
        '
        Me.lblTOFuel.BackColor = System.Drawing.Color.White
        Me.lblTOFuel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOFuel.Location = New System.Drawing.Point(852, 47)
        Me.lblTOFuel.Name = "lblTOFuel"
        Me.lblTOFuel.Size = New System.Drawing.Size(46, 12)
        Me.lblTOFuel.TabIndex = 204
        Me.lblTOFuel.Text = "12000"
        '
        'lblTanks
        '
        Me.lblTanks.BackColor = System.Drawing.Color.White
        Me.lblTanks.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTanks.Location = New System.Drawing.Point(501, 94)
        Me.lblTanks.Name = "lblTanks"
        Me.lblTanks.Size = New System.Drawing.Size(116, 12)
        Me.lblTanks.TabIndex = 203
        Me.lblTanks.Text = "Tanks"
        '
        'txtFormation24
        '
        Me.txtFormation24.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation24.Location = New System.Drawing.Point(400, 661)
        Me.txtFormation24.Name = "txtFormation24"
        Me.txtFormation24.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation24.TabIndex = 113
        '
        'txtFormation23
        '
        Me.txtFormation23.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation23.Location = New System.Drawing.Point(400, 645)
        Me.txtFormation23.Name = "txtFormation23"
        Me.txtFormation23.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation23.TabIndex = 112
        '
        'txtFormation22
        '
        Me.txtFormation22.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation22.Location = New System.Drawing.Point(400, 630)
        Me.txtFormation22.Name = "txtFormation22"
        Me.txtFormation22.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation22.TabIndex = 111
        '
        'txtFormation21
        '
        Me.txtFormation21.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation21.Location = New System.Drawing.Point(400, 613)
        Me.txtFormation21.Name = "txtFormation21"
        Me.txtFormation21.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation21.TabIndex = 110
        '
        'txtFormation20
        '
        Me.txtFormation20.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation20.Location = New System.Drawing.Point(400, 598)
        Me.txtFormation20.Name = "txtFormation20"
        Me.txtFormation20.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation20.TabIndex = 109
        '
        'txtFormation19
        '
        Me.txtFormation19.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation19.Location = New System.Drawing.Point(400, 582)
        Me.txtFormation19.Name = "txtFormation19"
        Me.txtFormation19.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation19.TabIndex = 108
        '
        'txtFormation18
        '
        Me.txtFormation18.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation18.Location = New System.Drawing.Point(400, 567)
        Me.txtFormation18.Name = "txtFormation18"
        Me.txtFormation18.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation18.TabIndex = 107
        '
        'txtFormation17
        '
        Me.txtFormation17.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation17.Location = New System.Drawing.Point(400, 551)
        Me.txtFormation17.Name = "txtFormation17"
        Me.txtFormation17.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation17.TabIndex = 106
        '
        'txtFormation16
        '
        Me.txtFormation16.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation16.Location = New System.Drawing.Point(400, 535)
        Me.txtFormation16.Name = "txtFormation16"
        Me.txtFormation16.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation16.TabIndex = 105
        '
        'txtFormation15
        '
        Me.txtFormation15.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation15.Location = New System.Drawing.Point(400, 519)
        Me.txtFormation15.Name = "txtFormation15"
        Me.txtFormation15.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation15.TabIndex = 104
        '
        'txtFormation14
        '
        Me.txtFormation14.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation14.Location = New System.Drawing.Point(400, 503)
        Me.txtFormation14.Name = "txtFormation14"
        Me.txtFormation14.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation14.TabIndex = 103
        '
        'txtFormation13
        '
        Me.txtFormation13.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtFormation13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFormation13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormation13.Location = New System.Drawing.Point(400, 487)
        Me.txtFormation13.Name = "txtFormation13"
        Me.txtFormation13.Size = New System.Drawing.Size(42, 13)
        Me.txtFormation13.TabIndex = 102
        '
        'txtFormation12
        '
        Me.txtFormation12.BackColor = System.Drawing.Color.PaleGoldenrod
    End Sub

End Class
