Partial Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(cntDataCard))
        '
        'txtSpoofing
        '
        Me.txtSpoofing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpoofing.Location = New System.Drawing.Point(831, 495)
        Me.txtSpoofing.Name = "txtSpoofing"
        Me.txtSpoofing.Size = New System.Drawing.Size(66, 13)
        Me.txtSpoofing.TabIndex = 375
        '
        'txtRtb
        '
        Me.txtRtb.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtRtb.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRtb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRtb.Location = New System.Drawing.Point(687, 659)
        Me.txtRtb.Name = "txtRtb"
        Me.txtRtb.Size = New System.Drawing.Size(63, 13)
        Me.txtRtb.TabIndex = 374
        '
        'txtLastOfTgt
        '
        Me.txtLastOfTgt.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtLastOfTgt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLastOfTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastOfTgt.Location = New System.Drawing.Point(687, 643)
        Me.txtLastOfTgt.Name = "txtLastOfTgt"
        Me.txtLastOfTgt.Size = New System.Drawing.Size(63, 13)
        Me.txtLastOfTgt.TabIndex = 373
        '
        'txtReattack
        '
        Me.txtReattack.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtReattack.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtReattack.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReattack.Location = New System.Drawing.Point(687, 627)
        Me.txtReattack.Name = "txtReattack"
        Me.txtReattack.Size = New System.Drawing.Size(63, 13)
        Me.txtReattack.TabIndex = 372
        '
        'txtTgtObs
        '
        Me.txtTgtObs.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtTgtObs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTgtObs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTgtObs.Location = New System.Drawing.Point(687, 610)
        Me.txtTgtObs.Name = "txtTgtObs"
        Me.txtTgtObs.Size = New System.Drawing.Size(63, 13)
        Me.txtTgtObs.TabIndex = 371
        '
        'txtAttUnSucc
        '
        Me.txtAttUnSucc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAttUnSucc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAttUnSucc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttUnSucc.Location = New System.Drawing.Point(687, 594)
        Me.txtAttUnSucc.Name = "txtAttUnSucc"
        Me.txtAttUnSucc.Size = New System.Drawing.Size(63, 13)
        Me.txtAttUnSucc.TabIndex = 370
        '
        'txtAttSucc
        '
        Me.txtAttSucc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAttSucc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAttSucc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttSucc.Location = New System.Drawing.Point(687, 578)
        Me.txtAttSucc.Name = "txtAttSucc"
        Me.txtAttSucc.Size = New System.Drawing.Size(63, 13)
        Me.txtAttSucc.TabIndex = 369
        '
        'txtAttSecTgt
        '
        Me.txtAttSecTgt.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAttSecTgt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAttSecTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttSecTgt.Location = New System.Drawing.Point(687, 561)
        Me.txtAttSecTgt.Name = "txtAttSecTgt"
        Me.txtAttSecTgt.Size = New System.Drawing.Size(63, 13)
        Me.txtAttSecTgt.TabIndex = 368
        '
        'txtAttPriTgt
        '
        Me.txtAttPriTgt.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAttPriTgt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAttPriTgt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttPriTgt.Location = New System.Drawing.Point(687, 545)
        Me.txtAttPriTgt.Name = "txtAttPriTgt"
        Me.txtAttPriTgt.Size = New System.Drawing.Size(63, 13)
        Me.txtAttPriTgt.TabIndex = 367
        '
        'txtWfZoneCancelled
        '
        Me.txtWfZoneCancelled.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWfZoneCancelled.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWfZoneCancelled.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWfZoneCancelled.Location = New System.Drawing.Point(687, 528)
        Me.txtWfZoneCancelled.Name = "txtWfZoneCancelled"
        Me.txtWfZoneCancelled.Size = New System.Drawing.Size(63, 13)
        Me.txtWfZoneCancelled.TabIndex = 366
        '
        'txtWfZoneActive
        '
        Me.txtWfZoneActive.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtWfZoneActive.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWfZoneActive.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWfZoneActive.Location = New System.Drawing.Point(687, 512)
        Me.txtWfZoneActive.Name = "txtWfZoneActive"
        Me.txtWfZoneActive.Size = New System.Drawing.Size(63, 13)
        Me.txtWfZoneActive.TabIndex = 365
        '
        'txtAMR
        '
        Me.txtAMR.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAMR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAMR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAMR.Location = New System.Drawing.Point(687, 495)
        Me.txtAMR.Name = "txtAMR"
        Me.txtAMR.Size = New System.Drawing.Size(63, 13)
        Me.txtAMR.TabIndex = 364
        '
        'txtBombJett
        '
        Me.txtBombJett.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBombJett.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBombJett.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBombJett.Location = New System.Drawing.Point(545, 659)
        Me.txtBombJett.Name = "txtBombJett"
        Me.txtBombJett.Size = New System.Drawing.Size(63, 13)
        Me.txtBombJett.TabIndex = 363
        '
        'txtMissionUnSucc
        '
        Me.txtMissionUnSucc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMissionUnSucc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMissionUnSucc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMissionUnSucc.Location = New System.Drawing.Point(545, 643)
        Me.txtMissionUnSucc.Name = "txtMissionUnSucc"
        Me.txtMissionUnSucc.Size = New System.Drawing.Size(63, 13)
        Me.txtMissionUnSucc.TabIndex = 362
        '
        'txtMissionSucc
        '
        Me.txtMissionSucc.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMissionSucc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMissionSucc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMissionSucc.Location = New System.Drawing.Point(545, 627)
        Me.txtMissionSucc.Name = "txtMissionSucc"
        Me.txtMissionSucc.Size = New System.Drawing.Size(63, 13)
        Me.txtMissionSucc.TabIndex = 361
        '
        'txtPackageAbort
        '
        Me.txtPackageAbort.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtPackageAbort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPackageAbort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackageAbort.Location = New System.Drawing.Point(545, 610)
        Me.txtPackageAbort.Name = "txtPackageAbort"
        Me.txtPackageAbort.Size = New System.Drawing.Size(63, 13)
        Me.txtPackageAbort.TabIndex = 360
        '
        'txtMissionAbort
        '
        Me.txtMissionAbort.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtMissionAbort.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMissionAbort.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMissionAbort.Location = New System.Drawing.Point(545, 594)
        Me.txtMissionAbort.Name = "txtMissionAbort"
        Me.txtMissionAbort.Size = New System.Drawing.Size(63, 13)
        Me.txtMissionAbort.TabIndex = 359
        '
        'txtRolex
        '
        Me.txtRolex.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtRolex.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRolex.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRolex.Location = New System.Drawing.Point(545, 577)
        Me.txtRolex.Name = "txtRolex"
        Me.txtRolex.Size = New System.Drawing.Size(63, 13)
        Me.txtRolex.TabIndex = 358
        '
        'txtReqRolex
        '
        Me.txtReqRolex.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtReqRolex.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtReqRolex.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReqRolex.Location = New System.Drawing.Point(545, 561)
        Me.txtReqRolex.Name = "txtReqRolex"
        Me.txtReqRolex.Size = New System.Drawing.Size(63, 13)
        Me.txtReqRolex.TabIndex = 357
        '
        'txtPushing
        '
        Me.txtPushing.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtPushing.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPushing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPushing.Location = New System.Drawing.Point(545, 545)
        Me.txtPushing.Name = "txtPushing"
        Me.txtPushing.Size = New System.Drawing.Size(63, 13)
        Me.txtPushing.TabIndex = 356
        '
        'txtOffStation
        '
        Me.txtOffStation.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtOffStation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOffStation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffStation.Location = New System.Drawing.Point(545, 528)
        Me.txtOffStation.Name = "txtOffStation"
        Me.txtOffStation.Size = New System.Drawing.Size(63, 13)
        Me.txtOffStation.TabIndex = 355
        '
        'txtOnStation
        '
        Me.txtOnStation.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtOnStation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOnStation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOnStation.Location = New System.Drawing.Point(545, 512)
        Me.txtOnStation.Name = "txtOnStation"
        Me.txtOnStation.Size = New System.Drawing.Size(63, 13)
        Me.txtOnStation.TabIndex = 354
        '
        'txtAsFragged
        '
        Me.txtAsFragged.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtAsFragged.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAsFragged.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAsFragged.Location = New System.Drawing.Point(545, 495)
        Me.txtAsFragged.Name = "txtAsFragged"
        Me.txtAsFragged.Size = New System.Drawing.Size(63, 13)
        Me.txtAsFragged.TabIndex = 353
        '
        'lblCommPackage
        '
        Me.lblCommPackage.AutoEllipsis = True
        Me.lblCommPackage.BackColor = System.Drawing.Color.White
        Me.lblCommPackage.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPackage.Location = New System.Drawing.Point(220, 3)
        Me.lblCommPackage.Name = "lblCommPackage"
        Me.lblCommPackage.Size = New System.Drawing.Size(106, 12)
        Me.lblCommPackage.TabIndex = 152
        Me.lblCommPackage.Text = "Package"
        Me.lblCommPackage.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushAlt4
        '
        Me.lblCommPushAlt4.AutoEllipsis = True
        Me.lblCommPushAlt4.BackColor = System.Drawing.Color.White
        Me.lblCommPushAlt4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushAlt4.Location = New System.Drawing.Point(684, 85)
        Me.lblCommPushAlt4.Name = "lblCommPushAlt4"
        Me.lblCommPushAlt4.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushAlt4.TabIndex = 150
        Me.lblCommPushAlt4.Text = "Push4"
        Me.lblCommPushAlt4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushAlt3
        '
        Me.lblCommPushAlt3.AutoEllipsis = True
        Me.lblCommPushAlt3.BackColor = System.Drawing.Color.White
        Me.lblCommPushAlt3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushAlt3.Location = New System.Drawing.Point(684, 69)
        Me.lblCommPushAlt3.Name = "lblCommPushAlt3"
        Me.lblCommPushAlt3.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushAlt3.TabIndex = 149
        Me.lblCommPushAlt3.Text = "Push3"
        Me.lblCommPushAlt3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushAlt2
        '
        Me.lblCommPushAlt2.AutoEllipsis = True
        Me.lblCommPushAlt2.BackColor = System.Drawing.Color.White
        Me.lblCommPushAlt2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushAlt2.Location = New System.Drawing.Point(684, 53)
        Me.lblCommPushAlt2.Name = "lblCommPushAlt2"
        Me.lblCommPushAlt2.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushAlt2.TabIndex = 148
        Me.lblCommPushAlt2.Text = "Push2"
        Me.lblCommPushAlt2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushAlt1
        '
        Me.lblCommPushAlt1.AutoEllipsis = True
        Me.lblCommPushAlt1.BackColor = System.Drawing.Color.White
        Me.lblCommPushAlt1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushAlt1.Location = New System.Drawing.Point(684, 36)
        Me.lblCommPushAlt1.Name = "lblCommPushAlt1"
        Me.lblCommPushAlt1.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushAlt1.TabIndex = 147
        Me.lblCommPushAlt1.Text = "Push1"
        Me.lblCommPushAlt1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushTime5
        '
        Me.lblCommPushTime5.AutoEllipsis = True
        Me.lblCommPushTime5.BackColor = System.Drawing.Color.White
        Me.lblCommPushTime5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushTime5.Location = New System.Drawing.Point(634, 101)
        Me.lblCommPushTime5.Name = "lblCommPushTime5"
        Me.lblCommPushTime5.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushTime5.TabIndex = 146
        Me.lblCommPushTime5.Text = "Push5"
        Me.lblCommPushTime5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushTime4
        '
        Me.lblCommPushTime4.AutoEllipsis = True
        Me.lblCommPushTime4.BackColor = System.Drawing.Color.White
        Me.lblCommPushTime4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushTime4.Location = New System.Drawing.Point(634, 85)
        Me.lblCommPushTime4.Name = "lblCommPushTime4"
        Me.lblCommPushTime4.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushTime4.TabIndex = 145
        Me.lblCommPushTime4.Text = "Push4"
        Me.lblCommPushTime4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushTime3
        '
        Me.lblCommPushTime3.AutoEllipsis = True
        Me.lblCommPushTime3.BackColor = System.Drawing.Color.White
        Me.lblCommPushTime3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushTime3.Location = New System.Drawing.Point(634, 69)
        Me.lblCommPushTime3.Name = "lblCommPushTime3"
        Me.lblCommPushTime3.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushTime3.TabIndex = 144
        Me.lblCommPushTime3.Text = "Push3"
        Me.lblCommPushTime3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushTime2
        '
        Me.lblCommPushTime2.AutoEllipsis = True
        Me.lblCommPushTime2.BackColor = System.Drawing.Color.White
        Me.lblCommPushTime2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushTime2.Location = New System.Drawing.Point(634, 53)
        Me.lblCommPushTime2.Name = "lblCommPushTime2"
        Me.lblCommPushTime2.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushTime2.TabIndex = 143
        Me.lblCommPushTime2.Text = "Push2"
        Me.lblCommPushTime2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommPushTime1
        '
        Me.lblCommPushTime1.AutoEllipsis = True
        Me.lblCommPushTime1.BackColor = System.Drawing.Color.White
        Me.lblCommPushTime1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushTime1.Location = New System.Drawing.Point(634, 36)
        Me.lblCommPushTime1.Name = "lblCommPushTime1"
        Me.lblCommPushTime1.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushTime1.TabIndex = 142
        Me.lblCommPushTime1.Text = "Push1"
        Me.lblCommPushTime1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommAc5
        '
        Me.lblCommAc5.AutoEllipsis = True
        Me.lblCommAc5.BackColor = System.Drawing.Color.Transparent
        Me.lblCommAc5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommAc5.Location = New System.Drawing.Point(65, 117)
        Me.lblCommAc5.Name = "lblCommAc5"
        Me.lblCommAc5.Size = New System.Drawing.Size(71, 12)
        Me.lblCommAc5.TabIndex = 141
        Me.lblCommAc5.Text = "Ac5"
        Me.lblCommAc5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommAc4
        '
        Me.lblCommAc4.AutoEllipsis = True
        Me.lblCommAc4.BackColor = System.Drawing.Color.Transparent
        Me.lblCommAc4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommAc4.Location = New System.Drawing.Point(65, 101)
        Me.lblCommAc4.Name = "lblCommAc4"
        Me.lblCommAc4.Size = New System.Drawing.Size(71, 12)
        Me.lblCommAc4.TabIndex = 140
        Me.lblCommAc4.Text = "Ac4"
        Me.lblCommAc4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommAc3
        '
        Me.lblCommAc3.AutoEllipsis = True
        Me.lblCommAc3.BackColor = System.Drawing.Color.Transparent
        Me.lblCommAc3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommAc3.Location = New System.Drawing.Point(65, 85)
        Me.lblCommAc3.Name = "lblCommAc3"
        Me.lblCommAc3.Size = New System.Drawing.Size(71, 12)
        Me.lblCommAc3.TabIndex = 139
        Me.lblCommAc3.Text = "Ac3"
        Me.lblCommAc3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommAc2
        '
        Me.lblCommAc2.AutoEllipsis = True
        Me.lblCommAc2.BackColor = System.Drawing.Color.Transparent
        Me.lblCommAc2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommAc2.Location = New System.Drawing.Point(65, 68)
        Me.lblCommAc2.Name = "lblCommAc2"
        Me.lblCommAc2.Size = New System.Drawing.Size(71, 12)
        Me.lblCommAc2.TabIndex = 138
        Me.lblCommAc2.Text = "Ac2"
        Me.lblCommAc2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommAc1
        '
        Me.lblCommAc1.AutoEllipsis = True
        Me.lblCommAc1.BackColor = System.Drawing.Color.Transparent
        Me.lblCommAc1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommAc1.Location = New System.Drawing.Point(65, 52)
        Me.lblCommAc1.Name = "lblCommAc1"
        Me.lblCommAc1.Size = New System.Drawing.Size(71, 12)
        Me.lblCommAc1.TabIndex = 137
        Me.lblCommAc1.Text = "Ac1"
        Me.lblCommAc1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTask5
        '
        Me.lblCommTask5.AutoEllipsis = True
        Me.lblCommTask5.BackColor = System.Drawing.Color.White
        Me.lblCommTask5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTask5.Location = New System.Drawing.Point(141, 117)
        Me.lblCommTask5.Name = "lblCommTask5"
        Me.lblCommTask5.Size = New System.Drawing.Size(61, 12)
        Me.lblCommTask5.TabIndex = 136
        Me.lblCommTask5.Text = "Task5"
        Me.lblCommTask5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTask4
        '
        Me.lblCommTask4.AutoEllipsis = True
        Me.lblCommTask4.BackColor = System.Drawing.Color.White
        Me.lblCommTask4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTask4.Location = New System.Drawing.Point(141, 101)
        Me.lblCommTask4.Name = "lblCommTask4"
        Me.lblCommTask4.Size = New System.Drawing.Size(61, 12)
        Me.lblCommTask4.TabIndex = 135
        Me.lblCommTask4.Text = "Task4"
        Me.lblCommTask4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTask3
        '
        Me.lblCommTask3.AutoEllipsis = True
        Me.lblCommTask3.BackColor = System.Drawing.Color.White
        Me.lblCommTask3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTask3.Location = New System.Drawing.Point(141, 85)
        Me.lblCommTask3.Name = "lblCommTask3"
        Me.lblCommTask3.Size = New System.Drawing.Size(61, 12)
        Me.lblCommTask3.TabIndex = 134
        Me.lblCommTask3.Text = "Task3"
        Me.lblCommTask3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTask2
        '
        Me.lblCommTask2.AutoEllipsis = True
        Me.lblCommTask2.BackColor = System.Drawing.Color.White
        Me.lblCommTask2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTask2.Location = New System.Drawing.Point(141, 68)
        Me.lblCommTask2.Name = "lblCommTask2"
        Me.lblCommTask2.Size = New System.Drawing.Size(61, 12)
        Me.lblCommTask2.TabIndex = 133
        Me.lblCommTask2.Text = "Task2"
        Me.lblCommTask2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTask1
        '
        Me.lblCommTask1.AutoEllipsis = True
        Me.lblCommTask1.BackColor = System.Drawing.Color.White
        Me.lblCommTask1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTask1.Location = New System.Drawing.Point(141, 52)
        Me.lblCommTask1.Name = "lblCommTask1"
        Me.lblCommTask1.Size = New System.Drawing.Size(61, 12)
        Me.lblCommTask1.TabIndex = 132
        Me.lblCommTask1.Text = "Task1"
        Me.lblCommTask1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTot5
        '
        Me.lblCommTot5.AutoEllipsis = True
        Me.lblCommTot5.BackColor = System.Drawing.Color.White
        Me.lblCommTot5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTot5.Location = New System.Drawing.Point(733, 101)
        Me.lblCommTot5.Name = "lblCommTot5"
        Me.lblCommTot5.Size = New System.Drawing.Size(44, 12)
        Me.lblCommTot5.TabIndex = 131
        Me.lblCommTot5.Text = "TOT5"
        Me.lblCommTot5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTot4
        '
        Me.lblCommTot4.AutoEllipsis = True
        Me.lblCommTot4.BackColor = System.Drawing.Color.White
        Me.lblCommTot4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTot4.Location = New System.Drawing.Point(733, 85)
        Me.lblCommTot4.Name = "lblCommTot4"
        Me.lblCommTot4.Size = New System.Drawing.Size(44, 12)
        Me.lblCommTot4.TabIndex = 130
        Me.lblCommTot4.Text = "TOT4"
        Me.lblCommTot4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTot3
        '
        Me.lblCommTot3.AutoEllipsis = True
        Me.lblCommTot3.BackColor = System.Drawing.Color.White
        Me.lblCommTot3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTot3.Location = New System.Drawing.Point(733, 69)
        Me.lblCommTot3.Name = "lblCommTot3"
        Me.lblCommTot3.Size = New System.Drawing.Size(44, 12)
        Me.lblCommTot3.TabIndex = 129
        Me.lblCommTot3.Text = "TOT3"
        Me.lblCommTot3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTot2
        '
        Me.lblCommTot2.AutoEllipsis = True
        Me.lblCommTot2.BackColor = System.Drawing.Color.White
        Me.lblCommTot2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTot2.Location = New System.Drawing.Point(733, 53)
        Me.lblCommTot2.Name = "lblCommTot2"
        Me.lblCommTot2.Size = New System.Drawing.Size(44, 12)
        Me.lblCommTot2.TabIndex = 128
        Me.lblCommTot2.Text = "TOT2"
        Me.lblCommTot2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTot1
        '
        Me.lblCommTot1.AutoEllipsis = True
        Me.lblCommTot1.BackColor = System.Drawing.Color.White
        Me.lblCommTot1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTot1.Location = New System.Drawing.Point(733, 36)
        Me.lblCommTot1.Name = "lblCommTot1"
        Me.lblCommTot1.Size = New System.Drawing.Size(44, 12)
        Me.lblCommTot1.TabIndex = 127
        Me.lblCommTot1.Text = "TOT1"
        Me.lblCommTot1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTaxi5
        '
        Me.lblCommTaxi5.AutoEllipsis = True
        Me.lblCommTaxi5.BackColor = System.Drawing.Color.Transparent
        Me.lblCommTaxi5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTaxi5.Location = New System.Drawing.Point(207, 117)
        Me.lblCommTaxi5.Name = "lblCommTaxi5"
        Me.lblCommTaxi5.Size = New System.Drawing.Size(46, 12)
        Me.lblCommTaxi5.TabIndex = 126
        Me.lblCommTaxi5.Text = "Ta5"
        Me.lblCommTaxi5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTaxi4
        '
        Me.lblCommTaxi4.AutoEllipsis = True
        Me.lblCommTaxi4.BackColor = System.Drawing.Color.Transparent
        Me.lblCommTaxi4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTaxi4.Location = New System.Drawing.Point(207, 101)
        Me.lblCommTaxi4.Name = "lblCommTaxi4"
        Me.lblCommTaxi4.Size = New System.Drawing.Size(46, 12)
        Me.lblCommTaxi4.TabIndex = 125
        Me.lblCommTaxi4.Text = "Ta4"
        Me.lblCommTaxi4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTaxi3
        '
        Me.lblCommTaxi3.AutoEllipsis = True
        Me.lblCommTaxi3.BackColor = System.Drawing.Color.Transparent
        Me.lblCommTaxi3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTaxi3.Location = New System.Drawing.Point(207, 85)
        Me.lblCommTaxi3.Name = "lblCommTaxi3"
        Me.lblCommTaxi3.Size = New System.Drawing.Size(46, 12)
        Me.lblCommTaxi3.TabIndex = 124
        Me.lblCommTaxi3.Text = "Ta3"
        Me.lblCommTaxi3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTaxi2
        '
        Me.lblCommTaxi2.AutoEllipsis = True
        Me.lblCommTaxi2.BackColor = System.Drawing.Color.Transparent
        Me.lblCommTaxi2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTaxi2.Location = New System.Drawing.Point(207, 68)
        Me.lblCommTaxi2.Name = "lblCommTaxi2"
        Me.lblCommTaxi2.Size = New System.Drawing.Size(46, 12)
        Me.lblCommTaxi2.TabIndex = 123
        Me.lblCommTaxi2.Text = "Ta2"
        Me.lblCommTaxi2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTaxi1
        '
        Me.lblCommTaxi1.AutoEllipsis = True
        Me.lblCommTaxi1.BackColor = System.Drawing.Color.Transparent
        Me.lblCommTaxi1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTaxi1.Location = New System.Drawing.Point(207, 52)
        Me.lblCommTaxi1.Name = "lblCommTaxi1"
        Me.lblCommTaxi1.Size = New System.Drawing.Size(46, 12)
        Me.lblCommTaxi1.TabIndex = 122
        Me.lblCommTaxi1.Text = "Ta1"
        Me.lblCommTaxi1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTO5
        '
        Me.lblCommTO5.AutoEllipsis = True
        Me.lblCommTO5.BackColor = System.Drawing.Color.White
        Me.lblCommTO5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTO5.Location = New System.Drawing.Point(255, 117)
        Me.lblCommTO5.Name = "lblCommTO5"
        Me.lblCommTO5.Size = New System.Drawing.Size(58, 12)
        Me.lblCommTO5.TabIndex = 121
        Me.lblCommTO5.Text = "TO5"
        Me.lblCommTO5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTO4
        '
        Me.lblCommTO4.AutoEllipsis = True
        Me.lblCommTO4.BackColor = System.Drawing.Color.White
        Me.lblCommTO4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTO4.Location = New System.Drawing.Point(255, 101)
        Me.lblCommTO4.Name = "lblCommTO4"
        Me.lblCommTO4.Size = New System.Drawing.Size(58, 12)
        Me.lblCommTO4.TabIndex = 120
        Me.lblCommTO4.Text = "TO4"
        Me.lblCommTO4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTO3
        '
        Me.lblCommTO3.AutoEllipsis = True
        Me.lblCommTO3.BackColor = System.Drawing.Color.White
        Me.lblCommTO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTO3.Location = New System.Drawing.Point(255, 85)
        Me.lblCommTO3.Name = "lblCommTO3"
        Me.lblCommTO3.Size = New System.Drawing.Size(58, 12)
        Me.lblCommTO3.TabIndex = 119
        Me.lblCommTO3.Text = "TO3"
        Me.lblCommTO3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTO2
        '
        Me.lblCommTO2.AutoEllipsis = True
        Me.lblCommTO2.BackColor = System.Drawing.Color.White
        Me.lblCommTO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTO2.Location = New System.Drawing.Point(255, 68)
        Me.lblCommTO2.Name = "lblCommTO2"
        Me.lblCommTO2.Size = New System.Drawing.Size(58, 12)
        Me.lblCommTO2.TabIndex = 118
        Me.lblCommTO2.Text = "TO2"
        Me.lblCommTO2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommTO1
        '
        Me.lblCommTO1.AutoEllipsis = True
        Me.lblCommTO1.BackColor = System.Drawing.Color.White
        Me.lblCommTO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommTO1.Location = New System.Drawing.Point(255, 52)
        Me.lblCommTO1.Name = "lblCommTO1"
        Me.lblCommTO1.Size = New System.Drawing.Size(58, 12)
        Me.lblCommTO1.TabIndex = 117
        Me.lblCommTO1.Text = "TO1"
        Me.lblCommTO1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCalls5
        '
        Me.lblCommCalls5.AutoEllipsis = True
        Me.lblCommCalls5.BackColor = System.Drawing.Color.White
        Me.lblCommCalls5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCalls5.Location = New System.Drawing.Point(469, 101)
        Me.lblCommCalls5.Name = "lblCommCalls5"
        Me.lblCommCalls5.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCalls5.TabIndex = 116
        Me.lblCommCalls5.Text = "C5"
        Me.lblCommCalls5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCalls4
        '
        Me.lblCommCalls4.AutoEllipsis = True
        Me.lblCommCalls4.BackColor = System.Drawing.Color.White
        Me.lblCommCalls4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCalls4.Location = New System.Drawing.Point(469, 85)
        Me.lblCommCalls4.Name = "lblCommCalls4"
        Me.lblCommCalls4.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCalls4.TabIndex = 115
        Me.lblCommCalls4.Text = "C4"
        Me.lblCommCalls4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCalls3
        '
        Me.lblCommCalls3.AutoEllipsis = True
        Me.lblCommCalls3.BackColor = System.Drawing.Color.White
        Me.lblCommCalls3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCalls3.Location = New System.Drawing.Point(469, 69)
        Me.lblCommCalls3.Name = "lblCommCalls3"
        Me.lblCommCalls3.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCalls3.TabIndex = 114
        Me.lblCommCalls3.Text = "C3"
        Me.lblCommCalls3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCalls2
        '
        Me.lblCommCalls2.AutoEllipsis = True
        Me.lblCommCalls2.BackColor = System.Drawing.Color.White
        Me.lblCommCalls2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCalls2.Location = New System.Drawing.Point(469, 53)
        Me.lblCommCalls2.Name = "lblCommCalls2"
        Me.lblCommCalls2.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCalls2.TabIndex = 113
        Me.lblCommCalls2.Text = "C2"
        Me.lblCommCalls2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCalls1
        '
        Me.lblCommCalls1.AutoEllipsis = True
        Me.lblCommCalls1.BackColor = System.Drawing.Color.White
        Me.lblCommCalls1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCalls1.Location = New System.Drawing.Point(469, 36)
        Me.lblCommCalls1.Name = "lblCommCalls1"
        Me.lblCommCalls1.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCalls1.TabIndex = 112
        Me.lblCommCalls1.Text = "C1"
        Me.lblCommCalls1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCallsign5
        '
        Me.lblCommCallsign5.AutoEllipsis = True
        Me.lblCommCallsign5.BackColor = System.Drawing.Color.White
        Me.lblCommCallsign5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCallsign5.Location = New System.Drawing.Point(3, 117)
        Me.lblCommCallsign5.Name = "lblCommCallsign5"
        Me.lblCommCallsign5.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCallsign5.TabIndex = 111
        Me.lblCommCallsign5.Text = "C5"
        Me.lblCommCallsign5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCallsign4
        '
        Me.lblCommCallsign4.AutoEllipsis = True
        Me.lblCommCallsign4.BackColor = System.Drawing.Color.White
        Me.lblCommCallsign4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCallsign4.Location = New System.Drawing.Point(3, 101)
        Me.lblCommCallsign4.Name = "lblCommCallsign4"
        Me.lblCommCallsign4.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCallsign4.TabIndex = 110
        Me.lblCommCallsign4.Text = "C4"
        Me.lblCommCallsign4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCallsign3
        '
        Me.lblCommCallsign3.AutoEllipsis = True
        Me.lblCommCallsign3.BackColor = System.Drawing.Color.White
        Me.lblCommCallsign3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCallsign3.Location = New System.Drawing.Point(3, 85)
        Me.lblCommCallsign3.Name = "lblCommCallsign3"
        Me.lblCommCallsign3.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCallsign3.TabIndex = 109
        Me.lblCommCallsign3.Text = "C3"
        Me.lblCommCallsign3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCallsign2
        '
        Me.lblCommCallsign2.AutoEllipsis = True
        Me.lblCommCallsign2.BackColor = System.Drawing.Color.White
        Me.lblCommCallsign2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCallsign2.Location = New System.Drawing.Point(3, 68)
        Me.lblCommCallsign2.Name = "lblCommCallsign2"
        Me.lblCommCallsign2.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCallsign2.TabIndex = 108
        Me.lblCommCallsign2.Text = "C2"
        Me.lblCommCallsign2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCommCallsign1
        '
        Me.lblCommCallsign1.AutoEllipsis = True
        Me.lblCommCallsign1.BackColor = System.Drawing.Color.White
        Me.lblCommCallsign1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommCallsign1.Location = New System.Drawing.Point(3, 52)
        Me.lblCommCallsign1.Name = "lblCommCallsign1"
        Me.lblCommCallsign1.Size = New System.Drawing.Size(58, 12)
        Me.lblCommCallsign1.TabIndex = 107
        Me.lblCommCallsign1.Text = "C1"
        Me.lblCommCallsign1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblRwyTaxiTime1
        '
        Me.lblRwyTaxiTime1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblRwyTaxiTime1.Location = New System.Drawing.Point(278, 150)
        Me.lblRwyTaxiTime1.Name = "lblRwyTaxiTime1"
        Me.lblRwyTaxiTime1.Size = New System.Drawing.Size(30, 13)
        Me.lblRwyTaxiTime1.TabIndex = 399
        Me.lblRwyTaxiTime1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRwyTaxiTime2
        '
        Me.lblRwyTaxiTime2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.lblRwyTaxiTime2.Location = New System.Drawing.Point(385, 150)
        Me.lblRwyTaxiTime2.Name = "lblRwyTaxiTime2"
        Me.lblRwyTaxiTime2.Size = New System.Drawing.Size(30, 13)
        Me.lblRwyTaxiTime2.TabIndex = 400
        Me.lblRwyTaxiTime2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCommPushAlt5
        '
        Me.lblCommPushAlt5.AutoEllipsis = True
        Me.lblCommPushAlt5.BackColor = System.Drawing.Color.White
        Me.lblCommPushAlt5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommPushAlt5.Location = New System.Drawing.Point(684, 101)
        Me.lblCommPushAlt5.Name = "lblCommPushAlt5"
        Me.lblCommPushAlt5.Size = New System.Drawing.Size(46, 12)
        Me.lblCommPushAlt5.TabIndex = 151
        Me.lblCommPushAlt5.Text = "Push5"
        Me.lblCommPushAlt5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'picIngressPlan
        '
        Me.picIngressPlan.BackColor = System.Drawing.Color.White
        Me.picIngressPlan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picIngressPlan.Location = New System.Drawing.Point(468, 248)
        Me.picIngressPlan.Name = "picIngressPlan"
        Me.picIngressPlan.Size = New System.Drawing.Size(430, 114)
        Me.picIngressPlan.TabIndex = 405
        Me.picIngressPlan.TabStop = False
        '
        'picTargetPlan
        '
        Me.picTargetPlan.BackColor = System.Drawing.Color.White
        Me.picTargetPlan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picTargetPlan.Location = New System.Drawing.Point(468, 380)
        Me.picTargetPlan.Name = "picTargetPlan"
        Me.picTargetPlan.Size = New System.Drawing.Size(430, 96)
        Me.picTargetPlan.TabIndex = 407
        Me.picTargetPlan.TabStop = False
        '
        'picHoldingPlan
        '
        Me.picHoldingPlan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picHoldingPlan.Location = New System.Drawing.Point(1, 396)
        Me.picHoldingPlan.Name = "picHoldingPlan"
        Me.picHoldingPlan.Size = New System.Drawing.Size(431, 146)
        Me.picHoldingPlan.TabIndex = 403
        Me.picHoldingPlan.TabStop = False
        '
        'btnSaveCodewords
        '
        Me.btnSaveCodewords.Location = New System.Drawing.Point(1028, 625)
        Me.btnSaveCodewords.Name = "btnSaveCodewords"
        Me.btnSaveCodewords.Size = New System.Drawing.Size(126, 24)
        Me.btnSaveCodewords.TabIndex = 490
        Me.btnSaveCodewords.Text = "Save Codewords"
        Me.btnSaveCodewords.UseCompatibleTextRendering = True
        Me.btnSaveCodewords.UseVisualStyleBackColor = True
        '
        'btnTimer
        '
        Me.btnTimer.Location = New System.Drawing.Point(8, 88)
        Me.btnTimer.Name = "btnTimer"
        Me.btnTimer.Size = New System.Drawing.Size(96, 23)
        Me.btnTimer.TabIndex = 5
        Me.btnTimer.Text = "Start Timer"
        Me.btnTimer.UseVisualStyleBackColor = True
        Me.btnTimer.Visible = False
        '
        'bgwTimer
        '
        Me.bgwTimer.WorkerReportsProgress = True
        Me.bgwTimer.WorkerSupportsCancellation = True
        '
        'btnLoadCodewords
        '
        Me.btnLoadCodewords.Location = New System.Drawing.Point(1028, 649)
        Me.btnLoadCodewords.Name = "btnLoadCodewords"
        Me.btnLoadCodewords.Size = New System.Drawing.Size(126, 24)
        Me.btnLoadCodewords.TabIndex = 491
        Me.btnLoadCodewords.Text = "Load Codewords"
        Me.btnLoadCodewords.UseCompatibleTextRendering = True
        Me.btnLoadCodewords.UseVisualStyleBackColor = True
        '
        'btnLoadPackageTiming
        '
        Me.btnLoadPackageTiming.Location = New System.Drawing.Point(1028, 146)
        Me.btnLoadPackageTiming.Name = "btnLoadPackageTiming"
        Me.btnLoadPackageTiming.Size = New System.Drawing.Size(126, 24)
        Me.btnLoadPackageTiming.TabIndex = 461
        Me.btnLoadPackageTiming.Text = "Load Package Timing"
        Me.btnLoadPackageTiming.UseCompatibleTextRendering = True
        Me.btnLoadPackageTiming.UseVisualStyleBackColor = True
        '
        'btnSavePackageTiming
        '
        Me.btnSavePackageTiming.Location = New System.Drawing.Point(1028, 122)
        Me.btnSavePackageTiming.Name = "btnSavePackageTiming"
        Me.btnSavePackageTiming.Size = New System.Drawing.Size(126, 24)
        Me.btnSavePackageTiming.TabIndex = 460
        Me.btnSavePackageTiming.Text = "Save Package Timing"
        Me.btnSavePackageTiming.UseCompatibleTextRendering = True
        Me.btnSavePackageTiming.UseVisualStyleBackColor = True
        '
        'btnSelDiffFlight
        '
        Me.btnSelDiffFlight.Location = New System.Drawing.Point(8, 204)
        Me.btnSelDiffFlight.Name = "btnSelDiffFlight"
        Me.btnSelDiffFlight.Size = New System.Drawing.Size(96, 23)
        Me.btnSelDiffFlight.TabIndex = 496
        Me.btnSelDiffFlight.Text = "Different Flight"
        Me.btnSelDiffFlight.UseVisualStyleBackColor = True
        '
        'btnViewSolderaCodes
        '
        Me.btnViewSolderaCodes.Location = New System.Drawing.Point(8, 53)
        Me.btnViewSolderaCodes.Name = "btnViewSolderaCodes"
        Me.btnViewSolderaCodes.Size = New System.Drawing.Size(96, 23)
        Me.btnViewSolderaCodes.TabIndex = 497
        Me.btnViewSolderaCodes.Text = "view Soldera codes"
        Me.btnViewSolderaCodes.UseVisualStyleBackColor = True
        '
        'ttpInfo
        '
        Me.ttpInfo.AutomaticDelay = 0
        Me.ttpInfo.IsBalloon = True
        Me.ttpInfo.ShowAlways = True
        Me.ttpInfo.UseAnimation = False
        Me.ttpInfo.UseFading = False
        '
        'pnlBrief
        '
        Me.pnlBrief.BackgroundImage = CType(resources.GetObject("pnlBrief.BackgroundImage"), System.Drawing.Image)
        Me.pnlBrief.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBrief.Controls.Add(Me.lblBrfTakeOff)
        Me.pnlBrief.Controls.Add(Me.txtBrfYourDescription)
        Me.pnlBrief.Controls.Add(Me.txtBrfDescription)
        Me.pnlBrief.Controls.Add(Me.txtBrfYourTask)
        Me.pnlBrief.Controls.Add(Me.lblBrfSquad)
        Me.pnlBrief.Controls.Add(Me.lblBrfAircraft)
        Me.pnlBrief.Controls.Add(Me.lblBrfAirbase)
        Me.pnlBrief.Controls.Add(Me.lblBrfTot)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes12)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes11)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes10)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes9)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes8)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes7)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes6)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes5)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes4)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes3)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes2)
        Me.pnlBrief.Controls.Add(Me.txtBrfNotes1)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective10)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective9)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective8)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective7)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective6)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective5)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective4)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective3)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective2)
        Me.pnlBrief.Controls.Add(Me.txtBrfObjective1)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel9)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel8)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel7)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel6)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel5)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel4)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel3)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel2)
        Me.pnlBrief.Controls.Add(Me.txtBrfIntel1)
        Me.pnlBrief.Controls.Add(Me.txtBrfSituation5)
        Me.pnlBrief.Controls.Add(Me.txtBrfSituation4)
        Me.pnlBrief.Controls.Add(Me.txtBrfSituation3)
        Me.pnlBrief.Controls.Add(Me.txtBrfSituation2)
        Me.pnlBrief.Controls.Add(Me.txtBrfSituation1)
        Me.pnlBrief.Controls.Add(Me.lblBrfCallsign)
        Me.pnlBrief.Controls.Add(Me.lblBrfPackage)
        Me.pnlBrief.Controls.Add(Me.lblBrfMission)
        Me.pnlBrief.Location = New System.Drawing.Point(113, 7)
        Me.pnlBrief.Name = "pnlBrief"
        Me.pnlBrief.Size = New System.Drawing.Size(450, 675)
        Me.pnlBrief.TabIndex = 498
        '
        'lblBrfTakeOff
        '
        Me.lblBrfTakeOff.BackColor = System.Drawing.Color.White
        Me.lblBrfTakeOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrfTakeOff.Location = New System.Drawing.Point(263, 63)
        Me.lblBrfTakeOff.Name = "lblBrfTakeOff"
        Me.lblBrfTakeOff.Size = New System.Drawing.Size(67, 12)
        Me.lblBrfTakeOff.TabIndex = 568
        '
        'txtBrfYourDescription
        '
        Me.txtBrfYourDescription.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfYourDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfYourDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfYourDescription.Location = New System.Drawing.Point(73, 79)
        Me.txtBrfYourDescription.Name = "txtBrfYourDescription"
        Me.txtBrfYourDescription.Size = New System.Drawing.Size(375, 13)
        Me.txtBrfYourDescription.TabIndex = 567
        '
        'txtBrfDescription
        '
        Me.txtBrfDescription.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfDescription.Location = New System.Drawing.Point(73, 47)
        Me.txtBrfDescription.Name = "txtBrfDescription"
        Me.txtBrfDescription.Size = New System.Drawing.Size(375, 13)
        Me.txtBrfDescription.TabIndex = 566
        '
        'txtBrfYourTask
        '
        Me.txtBrfYourTask.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfYourTask.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfYourTask.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfYourTask.Location = New System.Drawing.Point(73, 63)
        Me.txtBrfYourTask.Name = "txtBrfYourTask"
        Me.txtBrfYourTask.Size = New System.Drawing.Size(138, 13)
        Me.txtBrfYourTask.TabIndex = 565
        '
        'lblBrfSquad
        '
        Me.lblBrfSquad.BackColor = System.Drawing.Color.White
        Me.lblBrfSquad.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrfSquad.Location = New System.Drawing.Point(381, 31)
        Me.lblBrfSquad.Name = "lblBrfSquad"
        Me.lblBrfSquad.Size = New System.Drawing.Size(67, 12)
        Me.lblBrfSquad.TabIndex = 564
        '
        'lblBrfAircraft
        '
        Me.lblBrfAircraft.BackColor = System.Drawing.Color.White
        Me.lblBrfAircraft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrfAircraft.Location = New System.Drawing.Point(263, 31)
        Me.lblBrfAircraft.Name = "lblBrfAircraft"
        Me.lblBrfAircraft.Size = New System.Drawing.Size(67, 12)
        Me.lblBrfAircraft.TabIndex = 563
        '
        'lblBrfAirbase
        '
        Me.lblBrfAirbase.BackColor = System.Drawing.Color.White
        Me.lblBrfAirbase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrfAirbase.Location = New System.Drawing.Point(72, 31)
        Me.lblBrfAirbase.Name = "lblBrfAirbase"
        Me.lblBrfAirbase.Size = New System.Drawing.Size(140, 12)
        Me.lblBrfAirbase.TabIndex = 562
        '
        'lblBrfTot
        '
        Me.lblBrfTot.BackColor = System.Drawing.Color.White
        Me.lblBrfTot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrfTot.Location = New System.Drawing.Point(380, 63)
        Me.lblBrfTot.Name = "lblBrfTot"
        Me.lblBrfTot.Size = New System.Drawing.Size(67, 12)
        Me.lblBrfTot.TabIndex = 561
        '
        'txtBrfNotes12
        '
        Me.txtBrfNotes12.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes12.Location = New System.Drawing.Point(2, 658)
        Me.txtBrfNotes12.Name = "txtBrfNotes12"
        Me.txtBrfNotes12.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes12.TabIndex = 557
        '
        'txtBrfNotes11
        '
        Me.txtBrfNotes11.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes11.Location = New System.Drawing.Point(2, 644)
        Me.txtBrfNotes11.Name = "txtBrfNotes11"
        Me.txtBrfNotes11.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes11.TabIndex = 556
        '
        'txtBrfNotes10
        '
        Me.txtBrfNotes10.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes10.Location = New System.Drawing.Point(2, 630)
        Me.txtBrfNotes10.Name = "txtBrfNotes10"
        Me.txtBrfNotes10.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes10.TabIndex = 555
        '
        'txtBrfNotes9
        '
        Me.txtBrfNotes9.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes9.Location = New System.Drawing.Point(2, 616)
        Me.txtBrfNotes9.Name = "txtBrfNotes9"
        Me.txtBrfNotes9.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes9.TabIndex = 554
        '
        'txtBrfNotes8
        '
        Me.txtBrfNotes8.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes8.Location = New System.Drawing.Point(2, 602)
        Me.txtBrfNotes8.Name = "txtBrfNotes8"
        Me.txtBrfNotes8.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes8.TabIndex = 553
        '
        'txtBrfNotes7
        '
        Me.txtBrfNotes7.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes7.Location = New System.Drawing.Point(2, 588)
        Me.txtBrfNotes7.Name = "txtBrfNotes7"
        Me.txtBrfNotes7.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes7.TabIndex = 552
        '
        'txtBrfNotes6
        '
        Me.txtBrfNotes6.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes6.Location = New System.Drawing.Point(2, 574)
        Me.txtBrfNotes6.Name = "txtBrfNotes6"
        Me.txtBrfNotes6.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes6.TabIndex = 551
        '
        'txtBrfNotes5
        '
        Me.txtBrfNotes5.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes5.Location = New System.Drawing.Point(2, 560)
        Me.txtBrfNotes5.Name = "txtBrfNotes5"
        Me.txtBrfNotes5.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes5.TabIndex = 550
        '
        'txtBrfNotes4
        '
        Me.txtBrfNotes4.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes4.Location = New System.Drawing.Point(2, 546)
        Me.txtBrfNotes4.Name = "txtBrfNotes4"
        Me.txtBrfNotes4.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes4.TabIndex = 549
        '
        'txtBrfNotes3
        '
        Me.txtBrfNotes3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes3.Location = New System.Drawing.Point(2, 532)
        Me.txtBrfNotes3.Name = "txtBrfNotes3"
        Me.txtBrfNotes3.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes3.TabIndex = 548
        '
        'txtBrfNotes2
        '
        Me.txtBrfNotes2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBrfNotes2.Location = New System.Drawing.Point(2, 518)
        Me.txtBrfNotes2.Name = "txtBrfNotes2"
        Me.txtBrfNotes2.Size = New System.Drawing.Size(446, 13)
        Me.txtBrfNotes2.TabIndex = 547
        '
        'txtBrfNotes1
        '
        Me.txtBrfNotes1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.txtBrfNotes1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBrfNotes1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
