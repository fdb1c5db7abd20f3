Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart19()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.lblC1_AD1_2.Text = "C1 Arming Delay 1                sec"
        '
        'lblC1_AD2_2
        '
        Me.lblC1_AD2_2.AutoSize = True
        Me.lblC1_AD2_2.Location = New System.Drawing.Point(6, 53)
        Me.lblC1_AD2_2.Name = "lblC1_AD2_2"
        Me.lblC1_AD2_2.Size = New System.Drawing.Size(239, 19)
        Me.lblC1_AD2_2.TabIndex = 14
        Me.lblC1_AD2_2.Text = "C1 Arming Delay 2                sec"
        '
        'lblAngle_2
        '
        Me.lblAngle_2.AutoSize = True
        Me.lblAngle_2.Location = New System.Drawing.Point(28, 183)
        Me.lblAngle_2.Name = "lblAngle_2"
        Me.lblAngle_2.Size = New System.Drawing.Size(229, 19)
        Me.lblAngle_2.TabIndex = 12
        Me.lblAngle_2.Text = "TOSS Angle                         deg"
        '
        'lblPulse_2
        '
        Me.lblPulse_2.AutoSize = True
        Me.lblPulse_2.Location = New System.Drawing.Point(27, 152)
        Me.lblPulse_2.Name = "lblPulse_2"
        Me.lblPulse_2.Size = New System.Drawing.Size(117, 19)
        Me.lblPulse_2.TabIndex = 11
        Me.lblPulse_2.Text = "Release Pulse"
        '
        'lblSpacing_2
        '
        Me.lblSpacing_2.AutoSize = True
        Me.lblSpacing_2.Location = New System.Drawing.Point(28, 121)
        Me.lblSpacing_2.Name = "lblSpacing_2"
        Me.lblSpacing_2.Size = New System.Drawing.Size(228, 19)
        Me.lblSpacing_2.TabIndex = 10
        Me.lblSpacing_2.Text = "Spacing                                feet"
        '
        'lblSGL_PAIR_2
        '
        Me.lblSGL_PAIR_2.AutoSize = True
        Me.lblSGL_PAIR_2.Location = New System.Drawing.Point(28, 90)
        Me.lblSGL_PAIR_2.Name = "lblSGL_PAIR_2"
        Me.lblSGL_PAIR_2.Size = New System.Drawing.Size(83, 19)
        Me.lblSGL_PAIR_2.TabIndex = 9
        Me.lblSGL_PAIR_2.Text = "SGL/PAIR"
        '
        'lblSubMode_2
        '
        Me.lblSubMode_2.AutoSize = True
        Me.lblSubMode_2.Location = New System.Drawing.Point(27, 28)
        Me.lblSubMode_2.Name = "lblSubMode_2"
        Me.lblSubMode_2.Size = New System.Drawing.Size(86, 19)
        Me.lblSubMode_2.TabIndex = 8
        Me.lblSubMode_2.Text = "Sub Mode"
        '
        'lblFuze_2
        '
        Me.lblFuze_2.AutoSize = True
        Me.lblFuze_2.Location = New System.Drawing.Point(28, 59)
        Me.lblFuze_2.Name = "lblFuze_2"
        Me.lblFuze_2.Size = New System.Drawing.Size(47, 19)
        Me.lblFuze_2.TabIndex = 7
        Me.lblFuze_2.Text = "Fuze"
        '
        'grpFCC_AGB_P1
        '
        Me.grpFCC_AGB_P1.BackColor = System.Drawing.Color.Transparent
        Me.grpFCC_AGB_P1.Controls.Add(Me.cboP1_SGL_PAIR)
        Me.grpFCC_AGB_P1.Controls.Add(Me.cboP1_Fuze)
        Me.grpFCC_AGB_P1.Controls.Add(Me.cboP1_SubMode)
        Me.grpFCC_AGB_P1.Controls.Add(Me.mxtP1_Angle)
        Me.grpFCC_AGB_P1.Controls.Add(Me.mxtP1_Pulse)
        Me.grpFCC_AGB_P1.Controls.Add(Me.mxtP1_Spacing)
        Me.grpFCC_AGB_P1.Controls.Add(Me.grpCluster_1)
        Me.grpFCC_AGB_P1.Controls.Add(Me.grpBombs_1)
        Me.grpFCC_AGB_P1.Controls.Add(Me.lblAngle_1)
        Me.grpFCC_AGB_P1.Controls.Add(Me.lblPulse_1)
        Me.grpFCC_AGB_P1.Controls.Add(Me.lblSpacing_1)
        Me.grpFCC_AGB_P1.Controls.Add(Me.lblSGL_PAIR_1)
        Me.grpFCC_AGB_P1.Controls.Add(Me.lblSubMode_1)
        Me.grpFCC_AGB_P1.Controls.Add(Me.lblFuze_1)
        Me.grpFCC_AGB_P1.ForeColor = System.Drawing.Color.White
        Me.grpFCC_AGB_P1.Location = New System.Drawing.Point(30, 196)
        Me.grpFCC_AGB_P1.Name = "grpFCC_AGB_P1"
        Me.grpFCC_AGB_P1.Size = New System.Drawing.Size(300, 388)
        Me.grpFCC_AGB_P1.TabIndex = 3
        Me.grpFCC_AGB_P1.TabStop = False
        Me.grpFCC_AGB_P1.Text = "A-G Bombs Profile 1"
        '
        'cboP1_SGL_PAIR
        '
        Me.cboP1_SGL_PAIR.FormattingEnabled = True
        Me.cboP1_SGL_PAIR.Items.AddRange(New Object() {"SGL", "PAIR"})
        Me.cboP1_SGL_PAIR.Location = New System.Drawing.Point(180, 87)
        Me.cboP1_SGL_PAIR.Name = "cboP1_SGL_PAIR"
        Me.cboP1_SGL_PAIR.Size = New System.Drawing.Size(72, 27)
        Me.cboP1_SGL_PAIR.TabIndex = 24
        '
        'cboP1_Fuze
        '
        Me.cboP1_Fuze.FormattingEnabled = True
        Me.cboP1_Fuze.Items.AddRange(New Object() {"NSTL", "NOSE", "TAIL"})
        Me.cboP1_Fuze.Location = New System.Drawing.Point(180, 56)
        Me.cboP1_Fuze.Name = "cboP1_Fuze"
        Me.cboP1_Fuze.Size = New System.Drawing.Size(72, 27)
        Me.cboP1_Fuze.TabIndex = 23
        '
        'cboP1_SubMode
        '
        Me.cboP1_SubMode.FormattingEnabled = True
        Me.cboP1_SubMode.Items.AddRange(New Object() {"CCRP", "CCIP", "DTOS", "LADD"})
        Me.cboP1_SubMode.Location = New System.Drawing.Point(180, 25)
        Me.cboP1_SubMode.Name = "cboP1_SubMode"
        Me.cboP1_SubMode.Size = New System.Drawing.Size(72, 27)
        Me.cboP1_SubMode.TabIndex = 22
        '
        'mxtP1_Angle
        '
        Me.mxtP1_Angle.Location = New System.Drawing.Point(180, 180)
        Me.mxtP1_Angle.Mask = "00"
        Me.mxtP1_Angle.Name = "mxtP1_Angle"
        Me.mxtP1_Angle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtP1_Angle.Size = New System.Drawing.Size(28, 26)
        Me.mxtP1_Angle.TabIndex = 21
        '
        'mxtP1_Pulse
        '
        Me.mxtP1_Pulse.Location = New System.Drawing.Point(180, 149)
        Me.mxtP1_Pulse.Mask = "00"
        Me.mxtP1_Pulse.Name = "mxtP1_Pulse"
        Me.mxtP1_Pulse.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtP1_Pulse.Size = New System.Drawing.Size(28, 26)
        Me.mxtP1_Pulse.TabIndex = 20
        '
        'mxtP1_Spacing
        '
        Me.mxtP1_Spacing.Location = New System.Drawing.Point(180, 118)
        Me.mxtP1_Spacing.Mask = "000"
        Me.mxtP1_Spacing.Name = "mxtP1_Spacing"
        Me.mxtP1_Spacing.Size = New System.Drawing.Size(37, 26)
        Me.mxtP1_Spacing.TabIndex = 19
        '
        'grpCluster_1
        '
        Me.grpCluster_1.Controls.Add(Me.mxtP1_C2_BA)
        Me.grpCluster_1.Controls.Add(Me.mxtP1_C2_AD)
        Me.grpCluster_1.Controls.Add(Me.lblC2_AD_1)
        Me.grpCluster_1.Controls.Add(Me.lblC2_BA_1)
        Me.grpCluster_1.ForeColor = System.Drawing.Color.White
        Me.grpCluster_1.Location = New System.Drawing.Point(17, 296)
        Me.grpCluster_1.Name = "grpCluster_1"
        Me.grpCluster_1.Size = New System.Drawing.Size(260, 83)
        Me.grpCluster_1.TabIndex = 18
        Me.grpCluster_1.TabStop = False
        Me.grpCluster_1.Text = "Cluster"
        '
        'mxtP1_C2_BA
        '
        Me.mxtP1_C2_BA.Location = New System.Drawing.Point(162, 50)
        Me.mxtP1_C2_BA.Mask = "0000"
        Me.mxtP1_C2_BA.Name = "mxtP1_C2_BA"
        Me.mxtP1_C2_BA.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtP1_C2_BA.Size = New System.Drawing.Size(51, 26)
        Me.mxtP1_C2_BA.TabIndex = 25
        Me.mxtP1_C2_BA.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtP1_C2_AD
        '
        Me.mxtP1_C2_AD.Location = New System.Drawing.Point(162, 19)
        Me.mxtP1_C2_AD.Mask = "00.00"
        Me.mxtP1_C2_AD.Name = "mxtP1_C2_AD"
        Me.mxtP1_C2_AD.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtP1_C2_AD.Size = New System.Drawing.Size(51, 26)
        Me.mxtP1_C2_AD.TabIndex = 24
        Me.mxtP1_C2_AD.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblC2_AD_1
        '
        Me.lblC2_AD_1.AutoSize = True
        Me.lblC2_AD_1.Location = New System.Drawing.Point(6, 22)
        Me.lblC2_AD_1.Name = "lblC2_AD_1"
        Me.lblC2_AD_1.Size = New System.Drawing.Size(242, 19)
        Me.lblC2_AD_1.TabIndex = 15
        Me.lblC2_AD_1.Text = "C2 Arming Delay                    sec"
        '
        'lblC2_BA_1
        '
        Me.lblC2_BA_1.AutoSize = True
        Me.lblC2_BA_1.Location = New System.Drawing.Point(6, 53)
        Me.lblC2_BA_1.Name = "lblC2_BA_1"
        Me.lblC2_BA_1.Size = New System.Drawing.Size(243, 19)
        Me.lblC2_BA_1.TabIndex = 16
        Me.lblC2_BA_1.Text = "C2 Burst Alt                             feet"
        '
        'grpBombs_1
        '
        Me.grpBombs_1.Controls.Add(Me.mxtP1_C1_AD2)
        Me.grpBombs_1.Controls.Add(Me.mxtP1_C1_AD1)
        Me.grpBombs_1.Controls.Add(Me.lblC1_AD1_1)
        Me.grpBombs_1.Controls.Add(Me.lblC1_AD2_1)
        Me.grpBombs_1.ForeColor = System.Drawing.Color.White
        Me.grpBombs_1.Location = New System.Drawing.Point(17, 208)
        Me.grpBombs_1.Name = "grpBombs_1"
        Me.grpBombs_1.Size = New System.Drawing.Size(260, 86)
        Me.grpBombs_1.TabIndex = 17
        Me.grpBombs_1.TabStop = False
        Me.grpBombs_1.Text = "Bombs"
        '
        'mxtP1_C1_AD2
        '
        Me.mxtP1_C1_AD2.Location = New System.Drawing.Point(162, 50)
        Me.mxtP1_C1_AD2.Mask = "00.00"
        Me.mxtP1_C1_AD2.Name = "mxtP1_C1_AD2"
        Me.mxtP1_C1_AD2.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtP1_C1_AD2.Size = New System.Drawing.Size(51, 26)
        Me.mxtP1_C1_AD2.TabIndex = 23
        Me.mxtP1_C1_AD2.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtP1_C1_AD1
        '
        Me.mxtP1_C1_AD1.Location = New System.Drawing.Point(162, 19)
        Me.mxtP1_C1_AD1.Mask = "00.00"
        Me.mxtP1_C1_AD1.Name = "mxtP1_C1_AD1"
        Me.mxtP1_C1_AD1.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtP1_C1_AD1.Size = New System.Drawing.Size(51, 26)
        Me.mxtP1_C1_AD1.TabIndex = 22
        Me.mxtP1_C1_AD1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblC1_AD1_1
        '
        Me.lblC1_AD1_1.AutoSize = True
        Me.lblC1_AD1_1.Location = New System.Drawing.Point(6, 22)
        Me.lblC1_AD1_1.Name = "lblC1_AD1_1"
        Me.lblC1_AD1_1.Size = New System.Drawing.Size(243, 19)
        Me.lblC1_AD1_1.TabIndex = 14
        Me.lblC1_AD1_1.Text = "C1 Arming Delay 1                 sec"
        '
        'lblC1_AD2_1
        '
        Me.lblC1_AD2_1.AutoSize = True
        Me.lblC1_AD2_1.Location = New System.Drawing.Point(6, 53)
        Me.lblC1_AD2_1.Name = "lblC1_AD2_1"
        Me.lblC1_AD2_1.Size = New System.Drawing.Size(243, 19)
        Me.lblC1_AD2_1.TabIndex = 14
        Me.lblC1_AD2_1.Text = "C1 Arming Delay 2                 sec"
        '
        'lblAngle_1
        '
        Me.lblAngle_1.AutoSize = True
        Me.lblAngle_1.Location = New System.Drawing.Point(28, 183)
        Me.lblAngle_1.Name = "lblAngle_1"
        Me.lblAngle_1.Size = New System.Drawing.Size(229, 19)
        Me.lblAngle_1.TabIndex = 12
        Me.lblAngle_1.Text = "TOSS Angle                         deg"
        '
        'lblPulse_1
        '
        Me.lblPulse_1.AutoSize = True
        Me.lblPulse_1.Location = New System.Drawing.Point(28, 152)
        Me.lblPulse_1.Name = "lblPulse_1"
        Me.lblPulse_1.Size = New System.Drawing.Size(117, 19)
        Me.lblPulse_1.TabIndex = 11
        Me.lblPulse_1.Text = "Release Pulse"
        '
        'lblSpacing_1
        '
        Me.lblSpacing_1.AutoSize = True
        Me.lblSpacing_1.Location = New System.Drawing.Point(28, 121)
        Me.lblSpacing_1.Name = "lblSpacing_1"
        Me.lblSpacing_1.Size = New System.Drawing.Size(228, 19)
        Me.lblSpacing_1.TabIndex = 10
        Me.lblSpacing_1.Text = "Spacing                                feet"
        '
        'lblSGL_PAIR_1
        '
        Me.lblSGL_PAIR_1.AutoSize = True
        Me.lblSGL_PAIR_1.Location = New System.Drawing.Point(28, 90)
        Me.lblSGL_PAIR_1.Name = "lblSGL_PAIR_1"
        Me.lblSGL_PAIR_1.Size = New System.Drawing.Size(83, 19)
        Me.lblSGL_PAIR_1.TabIndex = 9
        Me.lblSGL_PAIR_1.Text = "SGL/PAIR"
        '
        'lblSubMode_1
        '
        Me.lblSubMode_1.AutoSize = True
        Me.lblSubMode_1.Location = New System.Drawing.Point(28, 28)
        Me.lblSubMode_1.Name = "lblSubMode_1"
        Me.lblSubMode_1.Size = New System.Drawing.Size(86, 19)
        Me.lblSubMode_1.TabIndex = 8
        Me.lblSubMode_1.Text = "Sub Mode"
        '
        'lblFuze_1
        '
        Me.lblFuze_1.AutoSize = True
        Me.lblFuze_1.Location = New System.Drawing.Point(28, 59)
        Me.lblFuze_1.Name = "lblFuze_1"
        Me.lblFuze_1.Size = New System.Drawing.Size(47, 19)
        Me.lblFuze_1.TabIndex = 7
        Me.lblFuze_1.Text = "Fuze"
        '
        'grpFCC_AGM
        '
        Me.grpFCC_AGM.BackColor = System.Drawing.Color.Transparent
        Me.grpFCC_AGM.Controls.Add(Me.cboPowerWpt)
        Me.grpFCC_AGM.Controls.Add(Me.cboPowerDir)
        Me.grpFCC_AGM.Controls.Add(Me.cboPower)
        Me.grpFCC_AGM.Controls.Add(Me.lblAutoPwr)
        Me.grpFCC_AGM.Controls.Add(Me.lblAutoPwrWpt)
        Me.grpFCC_AGM.Controls.Add(Me.lblAutoPwrDir)
        Me.grpFCC_AGM.ForeColor = System.Drawing.Color.White
        Me.grpFCC_AGM.Location = New System.Drawing.Point(377, 37)
        Me.grpFCC_AGM.Name = "grpFCC_AGM"
        Me.grpFCC_AGM.Size = New System.Drawing.Size(297, 144)
        Me.grpFCC_AGM.TabIndex = 2
        Me.grpFCC_AGM.TabStop = False
        Me.grpFCC_AGM.Text = "A-G missiles"
        '
        'cboPowerWpt
        '
        Me.cboPowerWpt.FormattingEnabled = True
        Me.cboPowerWpt.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboPowerWpt.Location = New System.Drawing.Point(170, 103)
        Me.cboPowerWpt.Name = "cboPowerWpt"
        Me.cboPowerWpt.Size = New System.Drawing.Size(90, 27)
        Me.cboPowerWpt.TabIndex = 15
        '
        'cboPowerDir
        '
        Me.cboPowerDir.FormattingEnabled = True
        Me.cboPowerDir.Items.AddRange(New Object() {"North of", "East of", "South of", "West of"})
        Me.cboPowerDir.Location = New System.Drawing.Point(170, 63)
        Me.cboPowerDir.Name = "cboPowerDir"
        Me.cboPowerDir.Size = New System.Drawing.Size(90, 27)
        Me.cboPowerDir.TabIndex = 14
        '
        'cboPower
        '
        Me.cboPower.FormattingEnabled = True
        Me.cboPower.Items.AddRange(New Object() {"OFF", "ON"})
        Me.cboPower.Location = New System.Drawing.Point(170, 23)
        Me.cboPower.Name = "cboPower"
        Me.cboPower.Size = New System.Drawing.Size(90, 27)
        Me.cboPower.TabIndex = 13
        '
        'lblAutoPwr
        '
        Me.lblAutoPwr.AutoSize = True
        Me.lblAutoPwr.Location = New System.Drawing.Point(24, 26)
        Me.lblAutoPwr.Name = "lblAutoPwr"
        Me.lblAutoPwr.Size = New System.Drawing.Size(124, 19)
        Me.lblAutoPwr.TabIndex = 5
        Me.lblAutoPwr.Text = "Auto Power On"
        '
        'lblAutoPwrWpt
        '
        Me.lblAutoPwrWpt.AutoSize = True
        Me.lblAutoPwrWpt.Location = New System.Drawing.Point(24, 106)
        Me.lblAutoPwrWpt.Name = "lblAutoPwrWpt"
        Me.lblAutoPwrWpt.Size = New System.Drawing.Size(132, 19)
        Me.lblAutoPwrWpt.TabIndex = 4
        Me.lblAutoPwrWpt.Text = "Auto Power Wpt"
        '
        'lblAutoPwrDir
        '
        Me.lblAutoPwrDir.AutoSize = True
        Me.lblAutoPwrDir.Location = New System.Drawing.Point(24, 66)
        Me.lblAutoPwrDir.Name = "lblAutoPwrDir"
        Me.lblAutoPwrDir.Size = New System.Drawing.Size(124, 19)
        Me.lblAutoPwrDir.TabIndex = 3
        Me.lblAutoPwrDir.Text = "Auto Power Dir"
        '
        'grpFCC_AIM
        '
        Me.grpFCC_AIM.BackColor = System.Drawing.Color.Transparent
        Me.grpFCC_AIM.Controls.Add(Me.cboAIM120)
        Me.grpFCC_AIM.Controls.Add(Me.cboAIM9_TD_BP)
        Me.grpFCC_AIM.Controls.Add(Me.cboAIM9_Spot_Scan)
        Me.grpFCC_AIM.Controls.Add(Me.lblAIM9_2)
        Me.grpFCC_AIM.Controls.Add(Me.lblAIM9_1)
        Me.grpFCC_AIM.Controls.Add(Me.lblTargetSize)
        Me.grpFCC_AIM.ForeColor = System.Drawing.Color.White
        Me.grpFCC_AIM.Location = New System.Drawing.Point(30, 37)
        Me.grpFCC_AIM.Name = "grpFCC_AIM"
        Me.grpFCC_AIM.Size = New System.Drawing.Size(300, 144)
        Me.grpFCC_AIM.TabIndex = 1
        Me.grpFCC_AIM.TabStop = False
        Me.grpFCC_AIM.Text = "A-A missiles"
        '
        'cboAIM120
        '
        Me.cboAIM120.FormattingEnabled = True
        Me.cboAIM120.Items.AddRange(New Object() {"Unkn", "Small", "Medium", "Large"})
        Me.cboAIM120.Location = New System.Drawing.Point(184, 106)
        Me.cboAIM120.Name = "cboAIM120"
        Me.cboAIM120.Size = New System.Drawing.Size(100, 27)
        Me.cboAIM120.TabIndex = 14
        '
        'cboAIM9_TD_BP
        '
        Me.cboAIM9_TD_BP.FormattingEnabled = True
        Me.cboAIM9_TD_BP.Items.AddRange(New Object() {"BP", "TD"})
        Me.cboAIM9_TD_BP.Location = New System.Drawing.Point(184, 66)
        Me.cboAIM9_TD_BP.Name = "cboAIM9_TD_BP"
        Me.cboAIM9_TD_BP.Size = New System.Drawing.Size(100, 27)
        Me.cboAIM9_TD_BP.TabIndex = 74
        '
        'cboAIM9_Spot_Scan
        '
        Me.cboAIM9_Spot_Scan.FormattingEnabled = True
        Me.cboAIM9_Spot_Scan.Items.AddRange(New Object() {"SPOT", "SCAN"})
        Me.cboAIM9_Spot_Scan.Location = New System.Drawing.Point(185, 26)
        Me.cboAIM9_Spot_Scan.Name = "cboAIM9_Spot_Scan"
        Me.cboAIM9_Spot_Scan.Size = New System.Drawing.Size(99, 27)
        Me.cboAIM9_Spot_Scan.TabIndex = 73
        '
        'lblAIM9_2
        '
        Me.lblAIM9_2.AutoSize = True
        Me.lblAIM9_2.Location = New System.Drawing.Point(24, 69)
        Me.lblAIM9_2.Name = "lblAIM9_2"
        Me.lblAIM9_2.Size = New System.Drawing.Size(104, 19)
        Me.lblAIM9_2.TabIndex = 4
        Me.lblAIM9_2.Text = "AIM-9 TD/BP"
        '
        'lblAIM9_1
        '
        Me.lblAIM9_1.AutoSize = True
        Me.lblAIM9_1.Location = New System.Drawing.Point(24, 29)
        Me.lblAIM9_1.Name = "lblAIM9_1"
        Me.lblAIM9_1.Size = New System.Drawing.Size(134, 19)
        Me.lblAIM9_1.TabIndex = 3
        Me.lblAIM9_1.Text = "AIM-9 Spot/Scan"
        '
        'lblTargetSize
        '
        Me.lblTargetSize.AutoSize = True
        Me.lblTargetSize.Location = New System.Drawing.Point(24, 109)
        Me.lblTargetSize.Name = "lblTargetSize"
        Me.lblTargetSize.Size = New System.Drawing.Size(158, 19)
        Me.lblTargetSize.TabIndex = 2
        Me.lblTargetSize.Text = "AIM-120 Target Size"
        '
        'pnlWeaponGreen
        '
        Me.pnlWeaponGreen.BackgroundImage = CType(resources.GetObject("pnlWeaponGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlWeaponGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlWeaponGreen.Location = New System.Drawing.Point(846, 542)
        Me.pnlWeaponGreen.Name = "pnlWeaponGreen"
        Me.pnlWeaponGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlWeaponGreen.TabIndex = 466
        '
        'tabHarm
        '
        Me.tabHarm.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabHarm.Controls.Add(Me.GroupBox2)
        Me.tabHarm.Controls.Add(Me.grpSubMode)
        Me.tabHarm.Controls.Add(Me.grpMode)
        Me.tabHarm.Controls.Add(Me.grpHarm_Table3)
        Me.tabHarm.Controls.Add(Me.grpHarm_Table2)
        Me.tabHarm.Controls.Add(Me.grpHarm_Table1)
        Me.tabHarm.Controls.Add(Me.btnSaveDtcHarm)
        Me.tabHarm.Controls.Add(Me.grpBackup_HARM)
        Me.tabHarm.Controls.Add(Me.pnlHarmGreen)
        Me.tabHarm.Controls.Add(Me.lblCallsignHARM)
        Me.tabHarm.Controls.Add(Me.pnlHarmRed)
        Me.tabHarm.ForeColor = System.Drawing.Color.White
        Me.tabHarm.Location = New System.Drawing.Point(4, 34)
        Me.tabHarm.Name = "tabHarm"
        Me.tabHarm.Size = New System.Drawing.Size(1242, 637)
        Me.tabHarm.TabIndex = 15
        Me.tabHarm.Text = "HARM"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.rbnTbl0)
        Me.GroupBox2.Controls.Add(Me.rbnTbl3)
        Me.GroupBox2.Controls.Add(Me.rbnTbl2)
        Me.GroupBox2.Controls.Add(Me.rbnTbl1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(714, 340)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 147)
        Me.GroupBox2.TabIndex = 469
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Selected Table"
        '
        'rbnTbl0
        '
        Me.rbnTbl0.AutoSize = True
        Me.rbnTbl0.Location = New System.Drawing.Point(34, 112)
        Me.rbnTbl0.Name = "rbnTbl0"
        Me.rbnTbl0.Size = New System.Drawing.Size(81, 23)
        Me.rbnTbl0.TabIndex = 8
        Me.rbnTbl0.TabStop = True
        Me.rbnTbl0.Text = "Tabel 0"
        Me.rbnTbl0.UseVisualStyleBackColor = True
        '
        'rbnTbl3
        '
        Me.rbnTbl3.AutoSize = True
        Me.rbnTbl3.Location = New System.Drawing.Point(34, 83)
        Me.rbnTbl3.Name = "rbnTbl3"
        Me.rbnTbl3.Size = New System.Drawing.Size(81, 23)
        Me.rbnTbl3.TabIndex = 7
        Me.rbnTbl3.TabStop = True
        Me.rbnTbl3.Text = "Tabel 3"
        Me.rbnTbl3.UseVisualStyleBackColor = True
        '
        'rbnTbl2
        '
        Me.rbnTbl2.AutoSize = True
        Me.rbnTbl2.Location = New System.Drawing.Point(34, 54)
        Me.rbnTbl2.Name = "rbnTbl2"
        Me.rbnTbl2.Size = New System.Drawing.Size(81, 23)
        Me.rbnTbl2.TabIndex = 6
        Me.rbnTbl2.TabStop = True
        Me.rbnTbl2.Text = "Tabel 2"
        Me.rbnTbl2.UseVisualStyleBackColor = True
        '
        'rbnTbl1
        '
        Me.rbnTbl1.AutoSize = True
        Me.rbnTbl1.Location = New System.Drawing.Point(34, 25)
        Me.rbnTbl1.Name = "rbnTbl1"
        Me.rbnTbl1.Size = New System.Drawing.Size(81, 23)
        Me.rbnTbl1.TabIndex = 5
        Me.rbnTbl1.TabStop = True
        Me.rbnTbl1.Text = "Tabel 1"
        Me.rbnTbl1.UseVisualStyleBackColor = True
        '
        'grpSubMode
        '
        Me.grpSubMode.BackColor = System.Drawing.Color.Transparent
        Me.grpSubMode.Controls.Add(Me.rbnRuk)
        Me.grpSubMode.Controls.Add(Me.rbnEom)
        Me.grpSubMode.Controls.Add(Me.rbnPB)
        Me.grpSubMode.ForeColor = System.Drawing.Color.White
        Me.grpSubMode.Location = New System.Drawing.Point(562, 340)
        Me.grpSubMode.Name = "grpSubMode"
        Me.grpSubMode.Size = New System.Drawing.Size(140, 147)
        Me.grpSubMode.TabIndex = 469
        Me.grpSubMode.TabStop = False
        Me.grpSubMode.Text = "Sub Mode"
        '
        'rbnRuk
        '
        Me.rbnRuk.AutoSize = True
        Me.rbnRuk.Location = New System.Drawing.Point(34, 83)
        Me.rbnRuk.Name = "rbnRuk"
        Me.rbnRuk.Size = New System.Drawing.Size(63, 23)
        Me.rbnRuk.TabIndex = 4
        Me.rbnRuk.TabStop = True
        Me.rbnRuk.Text = "RUK"
        Me.rbnRuk.UseVisualStyleBackColor = True
        '
        'rbnEom
        '
        Me.rbnEom.AutoSize = True
        Me.rbnEom.Location = New System.Drawing.Point(34, 54)
        Me.rbnEom.Name = "rbnEom"
        Me.rbnEom.Size = New System.Drawing.Size(63, 23)
        Me.rbnEom.TabIndex = 3
        Me.rbnEom.TabStop = True
        Me.rbnEom.Text = "EOM"
        Me.rbnEom.UseVisualStyleBackColor = True
        '
        'rbnPB
        '
        Me.rbnPB.AutoSize = True
        Me.rbnPB.Location = New System.Drawing.Point(34, 25)
        Me.rbnPB.Name = "rbnPB"
        Me.rbnPB.Size = New System.Drawing.Size(50, 23)
        Me.rbnPB.TabIndex = 2
        Me.rbnPB.TabStop = True
        Me.rbnPB.Text = "PB"
        Me.rbnPB.UseVisualStyleBackColor = True
        '
        'grpMode
        '
        Me.grpMode.BackColor = System.Drawing.Color.Transparent
        Me.grpMode.Controls.Add(Me.rbnPOS)
        Me.grpMode.Controls.Add(Me.rbnHAS)
        Me.grpMode.ForeColor = System.Drawing.Color.White
        Me.grpMode.Location = New System.Drawing.Point(407, 340)
        Me.grpMode.Name = "grpMode"
        Me.grpMode.Size = New System.Drawing.Size(140, 147)
        Me.grpMode.TabIndex = 468
        Me.grpMode.TabStop = False
        Me.grpMode.Text = "Delivery Mode"
        '
        'rbnPOS
        '
        Me.rbnPOS.AutoSize = True
        Me.rbnPOS.Location = New System.Drawing.Point(34, 54)
        Me.rbnPOS.Name = "rbnPOS"
        Me.rbnPOS.Size = New System.Drawing.Size(61, 23)
        Me.rbnPOS.TabIndex = 1
        Me.rbnPOS.TabStop = True
        Me.rbnPOS.Text = "POS"
        Me.rbnPOS.UseVisualStyleBackColor = True
        '
        'rbnHAS
        '
        Me.rbnHAS.AutoSize = True
        Me.rbnHAS.Location = New System.Drawing.Point(34, 25)
        Me.rbnHAS.Name = "rbnHAS"
        Me.rbnHAS.Size = New System.Drawing.Size(61, 23)
        Me.rbnHAS.TabIndex = 0
        Me.rbnHAS.TabStop = True
        Me.rbnHAS.Text = "HAS"
        Me.rbnHAS.UseVisualStyleBackColor = True
        '
        'grpHarm_Table3
        '
        Me.grpHarm_Table3.BackColor = System.Drawing.Color.Transparent
        Me.grpHarm_Table3.Controls.Add(Me.lblSymbol3)
        Me.grpHarm_Table3.Controls.Add(Me.Label23)
        Me.grpHarm_Table3.Controls.Add(Me.lblSysName3)
        Me.grpHarm_Table3.Controls.Add(Me.Label17)
        Me.grpHarm_Table3.Controls.Add(Me.Label18)
        Me.grpHarm_Table3.Controls.Add(Me.Label19)
        Me.grpHarm_Table3.Controls.Add(Me.Label20)
        Me.grpHarm_Table3.Controls.Add(Me.Label21)
        Me.grpHarm_Table3.Controls.Add(Me.lblTbl3_Thr5)
        Me.grpHarm_Table3.Controls.Add(Me.cboTbl3_Thr5)
        Me.grpHarm_Table3.Controls.Add(Me.lblTbl3_Thr4)
        Me.grpHarm_Table3.Controls.Add(Me.cboTbl3_Thr4)
        Me.grpHarm_Table3.Controls.Add(Me.lblTbl3_Thr3)
        Me.grpHarm_Table3.Controls.Add(Me.cboTbl3_Thr3)
        Me.grpHarm_Table3.Controls.Add(Me.lblTbl3_Thr2)
        Me.grpHarm_Table3.Controls.Add(Me.cboTbl3_Thr2)
        Me.grpHarm_Table3.Controls.Add(Me.lblTbl3_Thr1)
        Me.grpHarm_Table3.Controls.Add(Me.cboTbl3_Thr1)
        Me.grpHarm_Table3.Controls.Add(Me.numTbl3_Thr5)
        Me.grpHarm_Table3.Controls.Add(Me.numTbl3_Thr4)
        Me.grpHarm_Table3.Controls.Add(Me.numTbl3_Thr3)
        Me.grpHarm_Table3.Controls.Add(Me.numTbl3_Thr2)
        Me.grpHarm_Table3.Controls.Add(Me.numTbl3_Thr1)
        Me.grpHarm_Table3.ForeColor = System.Drawing.Color.White
        Me.grpHarm_Table3.Location = New System.Drawing.Point(849, 55)
        Me.grpHarm_Table3.Name = "grpHarm_Table3"
        Me.grpHarm_Table3.Size = New System.Drawing.Size(360, 250)
        Me.grpHarm_Table3.TabIndex = 485
        Me.grpHarm_Table3.TabStop = False
        Me.grpHarm_Table3.Text = "Table 3"
        '
        'lblSymbol3
        '
        Me.lblSymbol3.Location = New System.Drawing.Point(287, 35)
        Me.lblSymbol3.Name = "lblSymbol3"
        Me.lblSymbol3.Size = New System.Drawing.Size(66, 28)
        Me.lblSymbol3.TabIndex = 498
        Me.lblSymbol3.Text = "SYMBL"
        Me.lblSymbol3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(226, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 28)
        Me.Label23.TabIndex = 497
        Me.Label23.Text = "Code"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSysName3
        '
        Me.lblSysName3.Location = New System.Drawing.Point(32, 35)
        Me.lblSysName3.Name = "lblSysName3"
        Me.lblSysName3.Size = New System.Drawing.Size(166, 28)
        Me.lblSysName3.TabIndex = 496
        Me.lblSysName3.Text = "System Name"
        Me.lblSysName3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 195)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 28)
        Me.Label17.TabIndex = 494
        Me.Label17.Text = "5"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 163)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 28)
        Me.Label18.TabIndex = 493
        Me.Label18.Text = "4"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 131)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 28)
        Me.Label19.TabIndex = 492
        Me.Label19.Text = "3"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 99)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 28)
        Me.Label20.TabIndex = 491
        Me.Label20.Text = "2"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 67)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(20, 28)
        Me.Label21.TabIndex = 490
        Me.Label21.Text = "1"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTbl3_Thr5
        '
        Me.lblTbl3_Thr5.Location = New System.Drawing.Point(287, 194)
        Me.lblTbl3_Thr5.Name = "lblTbl3_Thr5"
        Me.lblTbl3_Thr5.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl3_Thr5.TabIndex = 484
        Me.lblTbl3_Thr5.Text = "."
        Me.lblTbl3_Thr5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl3_Thr5
        '
        Me.cboTbl3_Thr5.FormattingEnabled = True
        Me.cboTbl3_Thr5.Location = New System.Drawing.Point(32, 195)
        Me.cboTbl3_Thr5.Name = "cboTbl3_Thr5"
        Me.cboTbl3_Thr5.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl3_Thr5.TabIndex = 482
        '
        'lblTbl3_Thr4
        '
        Me.lblTbl3_Thr4.Location = New System.Drawing.Point(287, 162)
        Me.lblTbl3_Thr4.Name = "lblTbl3_Thr4"
        Me.lblTbl3_Thr4.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl3_Thr4.TabIndex = 481
        Me.lblTbl3_Thr4.Text = "."
        Me.lblTbl3_Thr4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl3_Thr4
        '
        Me.cboTbl3_Thr4.FormattingEnabled = True
        Me.cboTbl3_Thr4.Location = New System.Drawing.Point(32, 163)
        Me.cboTbl3_Thr4.Name = "cboTbl3_Thr4"
        Me.cboTbl3_Thr4.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl3_Thr4.TabIndex = 479
        '
        'lblTbl3_Thr3
        '
        Me.lblTbl3_Thr3.Location = New System.Drawing.Point(287, 130)
        Me.lblTbl3_Thr3.Name = "lblTbl3_Thr3"
        Me.lblTbl3_Thr3.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl3_Thr3.TabIndex = 478
        Me.lblTbl3_Thr3.Text = "."
        Me.lblTbl3_Thr3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl3_Thr3
        '
        Me.cboTbl3_Thr3.FormattingEnabled = True
        Me.cboTbl3_Thr3.Location = New System.Drawing.Point(32, 131)
        Me.cboTbl3_Thr3.Name = "cboTbl3_Thr3"
        Me.cboTbl3_Thr3.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl3_Thr3.TabIndex = 476
        '
        'lblTbl3_Thr2
        '
        Me.lblTbl3_Thr2.Location = New System.Drawing.Point(287, 98)
        Me.lblTbl3_Thr2.Name = "lblTbl3_Thr2"
        Me.lblTbl3_Thr2.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl3_Thr2.TabIndex = 475
        Me.lblTbl3_Thr2.Text = "."
        Me.lblTbl3_Thr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl3_Thr2
        '
        Me.cboTbl3_Thr2.FormattingEnabled = True
        Me.cboTbl3_Thr2.Location = New System.Drawing.Point(32, 99)
        Me.cboTbl3_Thr2.Name = "cboTbl3_Thr2"
        Me.cboTbl3_Thr2.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl3_Thr2.TabIndex = 473
        '
        'lblTbl3_Thr1
        '
        Me.lblTbl3_Thr1.Location = New System.Drawing.Point(287, 66)
        Me.lblTbl3_Thr1.Name = "lblTbl3_Thr1"
        Me.lblTbl3_Thr1.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl3_Thr1.TabIndex = 472
        Me.lblTbl3_Thr1.Text = "."
        Me.lblTbl3_Thr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl3_Thr1
        '
        Me.cboTbl3_Thr1.FormattingEnabled = True
        Me.cboTbl3_Thr1.Location = New System.Drawing.Point(32, 67)
        Me.cboTbl3_Thr1.Name = "cboTbl3_Thr1"
        Me.cboTbl3_Thr1.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl3_Thr1.TabIndex = 5
        '
        'numTbl3_Thr5
        '
        Me.numTbl3_Thr5.Location = New System.Drawing.Point(221, 194)
        Me.numTbl3_Thr5.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl3_Thr5.Name = "numTbl3_Thr5"
        Me.numTbl3_Thr5.Size = New System.Drawing.Size(60, 26)
        Me.numTbl3_Thr5.TabIndex = 4
        '
        'numTbl3_Thr4
        '
        Me.numTbl3_Thr4.Location = New System.Drawing.Point(221, 162)
        Me.numTbl3_Thr4.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl3_Thr4.Name = "numTbl3_Thr4"
        Me.numTbl3_Thr4.Size = New System.Drawing.Size(60, 26)
        Me.numTbl3_Thr4.TabIndex = 3
        '
        'numTbl3_Thr3
        '
        Me.numTbl3_Thr3.Location = New System.Drawing.Point(221, 130)
        Me.numTbl3_Thr3.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl3_Thr3.Name = "numTbl3_Thr3"
        Me.numTbl3_Thr3.Size = New System.Drawing.Size(60, 26)
        Me.numTbl3_Thr3.TabIndex = 2
        '
        'numTbl3_Thr2
        '
        Me.numTbl3_Thr2.Location = New System.Drawing.Point(221, 98)
        Me.numTbl3_Thr2.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl3_Thr2.Name = "numTbl3_Thr2"
        Me.numTbl3_Thr2.Size = New System.Drawing.Size(60, 26)
        Me.numTbl3_Thr2.TabIndex = 1
        '
        'numTbl3_Thr1
        '
        Me.numTbl3_Thr1.Location = New System.Drawing.Point(221, 66)
        Me.numTbl3_Thr1.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl3_Thr1.Name = "numTbl3_Thr1"
        Me.numTbl3_Thr1.Size = New System.Drawing.Size(60, 26)
        Me.numTbl3_Thr1.TabIndex = 0
        '
        'grpHarm_Table2
        '
        Me.grpHarm_Table2.BackColor = System.Drawing.Color.Transparent
        Me.grpHarm_Table2.Controls.Add(Me.lblSymbol2)
        Me.grpHarm_Table2.Controls.Add(Me.Label22)
        Me.grpHarm_Table2.Controls.Add(Me.lblSysName2)
        Me.grpHarm_Table2.Controls.Add(Me.Label12)
        Me.grpHarm_Table2.Controls.Add(Me.Label13)
        Me.grpHarm_Table2.Controls.Add(Me.Label14)
        Me.grpHarm_Table2.Controls.Add(Me.Label15)
        Me.grpHarm_Table2.Controls.Add(Me.Label16)
        Me.grpHarm_Table2.Controls.Add(Me.lblTbl2_Thr5)
        Me.grpHarm_Table2.Controls.Add(Me.cboTbl2_Thr5)
        Me.grpHarm_Table2.Controls.Add(Me.lblTbl2_Thr4)
        Me.grpHarm_Table2.Controls.Add(Me.cboTbl2_Thr4)
        Me.grpHarm_Table2.Controls.Add(Me.lblTbl2_Thr3)
        Me.grpHarm_Table2.Controls.Add(Me.cboTbl2_Thr3)
        Me.grpHarm_Table2.Controls.Add(Me.lblTbl2_Thr2)
        Me.grpHarm_Table2.Controls.Add(Me.cboTbl2_Thr2)
        Me.grpHarm_Table2.Controls.Add(Me.lblTbl2_Thr1)
        Me.grpHarm_Table2.Controls.Add(Me.cboTbl2_Thr1)
        Me.grpHarm_Table2.Controls.Add(Me.numTbl2_Thr5)
        Me.grpHarm_Table2.Controls.Add(Me.numTbl2_Thr4)
        Me.grpHarm_Table2.Controls.Add(Me.numTbl2_Thr3)
        Me.grpHarm_Table2.Controls.Add(Me.numTbl2_Thr2)
        Me.grpHarm_Table2.Controls.Add(Me.numTbl2_Thr1)
        Me.grpHarm_Table2.ForeColor = System.Drawing.Color.White
        Me.grpHarm_Table2.Location = New System.Drawing.Point(444, 55)
        Me.grpHarm_Table2.Name = "grpHarm_Table2"
        Me.grpHarm_Table2.Size = New System.Drawing.Size(360, 250)
        Me.grpHarm_Table2.TabIndex = 485
        Me.grpHarm_Table2.TabStop = False
        Me.grpHarm_Table2.Text = "Table 2"
        '
        'lblSymbol2
        '
        Me.lblSymbol2.Location = New System.Drawing.Point(288, 35)
        Me.lblSymbol2.Name = "lblSymbol2"
        Me.lblSymbol2.Size = New System.Drawing.Size(66, 28)
        Me.lblSymbol2.TabIndex = 497
        Me.lblSymbol2.Text = "SYMBL"
        Me.lblSymbol2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(227, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 28)
        Me.Label22.TabIndex = 496
        Me.Label22.Text = "Code"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSysName2
        '
        Me.lblSysName2.Location = New System.Drawing.Point(32, 35)
        Me.lblSysName2.Name = "lblSysName2"
        Me.lblSysName2.Size = New System.Drawing.Size(166, 28)
        Me.lblSysName2.TabIndex = 495
        Me.lblSysName2.Text = "System Name"
        Me.lblSysName2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 28)
        Me.Label12.TabIndex = 494
        Me.Label12.Text = "5"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 163)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 28)
        Me.Label13.TabIndex = 493
        Me.Label13.Text = "4"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 131)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 28)
        Me.Label14.TabIndex = 492
        Me.Label14.Text = "3"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 28)
        Me.Label15.TabIndex = 491
        Me.Label15.Text = "2"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 28)
        Me.Label16.TabIndex = 490
        Me.Label16.Text = "1"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTbl2_Thr5
        '
        Me.lblTbl2_Thr5.Location = New System.Drawing.Point(288, 193)
        Me.lblTbl2_Thr5.Name = "lblTbl2_Thr5"
        Me.lblTbl2_Thr5.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl2_Thr5.TabIndex = 484
        Me.lblTbl2_Thr5.Text = "."
        Me.lblTbl2_Thr5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl2_Thr5
        '
        Me.cboTbl2_Thr5.FormattingEnabled = True
        Me.cboTbl2_Thr5.Location = New System.Drawing.Point(32, 195)
        Me.cboTbl2_Thr5.Name = "cboTbl2_Thr5"
        Me.cboTbl2_Thr5.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl2_Thr5.TabIndex = 482
        '
        'lblTbl2_Thr4
        '
        Me.lblTbl2_Thr4.Location = New System.Drawing.Point(288, 161)
        Me.lblTbl2_Thr4.Name = "lblTbl2_Thr4"
        Me.lblTbl2_Thr4.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl2_Thr4.TabIndex = 481
        Me.lblTbl2_Thr4.Text = "."
        Me.lblTbl2_Thr4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl2_Thr4
        '
        Me.cboTbl2_Thr4.FormattingEnabled = True
        Me.cboTbl2_Thr4.Location = New System.Drawing.Point(32, 163)
        Me.cboTbl2_Thr4.Name = "cboTbl2_Thr4"
        Me.cboTbl2_Thr4.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl2_Thr4.TabIndex = 479
        '
        'lblTbl2_Thr3
        '
        Me.lblTbl2_Thr3.Location = New System.Drawing.Point(288, 129)
        Me.lblTbl2_Thr3.Name = "lblTbl2_Thr3"
        Me.lblTbl2_Thr3.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl2_Thr3.TabIndex = 478
        Me.lblTbl2_Thr3.Text = "."
        Me.lblTbl2_Thr3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl2_Thr3
        '
        Me.cboTbl2_Thr3.FormattingEnabled = True
        Me.cboTbl2_Thr3.Location = New System.Drawing.Point(32, 131)
        Me.cboTbl2_Thr3.Name = "cboTbl2_Thr3"
        Me.cboTbl2_Thr3.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl2_Thr3.TabIndex = 476
        '
        'lblTbl2_Thr2
        '
        Me.lblTbl2_Thr2.Location = New System.Drawing.Point(288, 97)
        Me.lblTbl2_Thr2.Name = "lblTbl2_Thr2"
        Me.lblTbl2_Thr2.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl2_Thr2.TabIndex = 475
        Me.lblTbl2_Thr2.Text = "."
        Me.lblTbl2_Thr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl2_Thr2
        '
        Me.cboTbl2_Thr2.FormattingEnabled = True
        Me.cboTbl2_Thr2.Location = New System.Drawing.Point(32, 99)
        Me.cboTbl2_Thr2.Name = "cboTbl2_Thr2"
        Me.cboTbl2_Thr2.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl2_Thr2.TabIndex = 473
        '
        'lblTbl2_Thr1
        '
        Me.lblTbl2_Thr1.Location = New System.Drawing.Point(288, 65)
        Me.lblTbl2_Thr1.Name = "lblTbl2_Thr1"
        Me.lblTbl2_Thr1.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl2_Thr1.TabIndex = 472
        Me.lblTbl2_Thr1.Text = "."
        Me.lblTbl2_Thr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl2_Thr1
        '
        Me.cboTbl2_Thr1.FormattingEnabled = True
        Me.cboTbl2_Thr1.Location = New System.Drawing.Point(32, 67)
        Me.cboTbl2_Thr1.Name = "cboTbl2_Thr1"
        Me.cboTbl2_Thr1.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl2_Thr1.TabIndex = 5
        '
        'numTbl2_Thr5
        '
        Me.numTbl2_Thr5.Location = New System.Drawing.Point(222, 193)
        Me.numTbl2_Thr5.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl2_Thr5.Name = "numTbl2_Thr5"
        Me.numTbl2_Thr5.Size = New System.Drawing.Size(60, 26)
        Me.numTbl2_Thr5.TabIndex = 4
        '
        'numTbl2_Thr4
        '
        Me.numTbl2_Thr4.Location = New System.Drawing.Point(222, 161)
        Me.numTbl2_Thr4.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl2_Thr4.Name = "numTbl2_Thr4"
        Me.numTbl2_Thr4.Size = New System.Drawing.Size(60, 26)
        Me.numTbl2_Thr4.TabIndex = 3
        '
        'numTbl2_Thr3
        '
        Me.numTbl2_Thr3.Location = New System.Drawing.Point(222, 129)
        Me.numTbl2_Thr3.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl2_Thr3.Name = "numTbl2_Thr3"
        Me.numTbl2_Thr3.Size = New System.Drawing.Size(60, 26)
        Me.numTbl2_Thr3.TabIndex = 2
        '
        'numTbl2_Thr2
        '
        Me.numTbl2_Thr2.Location = New System.Drawing.Point(222, 97)
        Me.numTbl2_Thr2.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl2_Thr2.Name = "numTbl2_Thr2"
        Me.numTbl2_Thr2.Size = New System.Drawing.Size(60, 26)
        Me.numTbl2_Thr2.TabIndex = 1
        '
        'numTbl2_Thr1
        '
        Me.numTbl2_Thr1.Location = New System.Drawing.Point(222, 65)
        Me.numTbl2_Thr1.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl2_Thr1.Name = "numTbl2_Thr1"
        Me.numTbl2_Thr1.Size = New System.Drawing.Size(60, 26)
        Me.numTbl2_Thr1.TabIndex = 0
        '
        'grpHarm_Table1
        '
        Me.grpHarm_Table1.BackColor = System.Drawing.Color.Transparent
        Me.grpHarm_Table1.Controls.Add(Me.lblSymbol1)
        Me.grpHarm_Table1.Controls.Add(Me.lblCode1)
        Me.grpHarm_Table1.Controls.Add(Me.lblSysName1)
        Me.grpHarm_Table1.Controls.Add(Me.Label7)
        Me.grpHarm_Table1.Controls.Add(Me.Label8)
        Me.grpHarm_Table1.Controls.Add(Me.Label9)
        Me.grpHarm_Table1.Controls.Add(Me.Label10)
        Me.grpHarm_Table1.Controls.Add(Me.Label11)
        Me.grpHarm_Table1.Controls.Add(Me.lblTbl1_Thr5)
        Me.grpHarm_Table1.Controls.Add(Me.cboTbl1_Thr5)
        Me.grpHarm_Table1.Controls.Add(Me.lblTbl1_Thr4)
        Me.grpHarm_Table1.Controls.Add(Me.cboTbl1_Thr4)
        Me.grpHarm_Table1.Controls.Add(Me.lblTbl1_Thr3)
        Me.grpHarm_Table1.Controls.Add(Me.cboTbl1_Thr3)
        Me.grpHarm_Table1.Controls.Add(Me.lblTbl1_Thr2)
        Me.grpHarm_Table1.Controls.Add(Me.cboTbl1_Thr2)
        Me.grpHarm_Table1.Controls.Add(Me.lblTbl1_Thr1)
        Me.grpHarm_Table1.Controls.Add(Me.cboTbl1_Thr1)
        Me.grpHarm_Table1.Controls.Add(Me.numTbl1_Thr5)
        Me.grpHarm_Table1.Controls.Add(Me.numTbl1_Thr4)
        Me.grpHarm_Table1.Controls.Add(Me.numTbl1_Thr3)
        Me.grpHarm_Table1.Controls.Add(Me.numTbl1_Thr2)
        Me.grpHarm_Table1.Controls.Add(Me.numTbl1_Thr1)
        Me.grpHarm_Table1.ForeColor = System.Drawing.Color.White
        Me.grpHarm_Table1.Location = New System.Drawing.Point(40, 55)
        Me.grpHarm_Table1.Name = "grpHarm_Table1"
        Me.grpHarm_Table1.Size = New System.Drawing.Size(360, 250)
        Me.grpHarm_Table1.TabIndex = 468
        Me.grpHarm_Table1.TabStop = False
        Me.grpHarm_Table1.Text = "Table 1"
        '
        'lblSymbol1
        '
        Me.lblSymbol1.Location = New System.Drawing.Point(288, 35)
        Me.lblSymbol1.Name = "lblSymbol1"
        Me.lblSymbol1.Size = New System.Drawing.Size(66, 28)
        Me.lblSymbol1.TabIndex = 492
        Me.lblSymbol1.Text = "SYMBL"
        Me.lblSymbol1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCode1
        '
        Me.lblCode1.Location = New System.Drawing.Point(227, 35)
        Me.lblCode1.Name = "lblCode1"
        Me.lblCode1.Size = New System.Drawing.Size(50, 28)
        Me.lblCode1.TabIndex = 491
        Me.lblCode1.Text = "Code"
        Me.lblCode1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSysName1
        '
        Me.lblSysName1.Location = New System.Drawing.Point(32, 35)
        Me.lblSysName1.Name = "lblSysName1"
        Me.lblSysName1.Size = New System.Drawing.Size(166, 28)
        Me.lblSysName1.TabIndex = 490
        Me.lblSysName1.Text = "System Name"
        Me.lblSysName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 28)
        Me.Label7.TabIndex = 489
        Me.Label7.Text = "5"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 163)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 28)
        Me.Label8.TabIndex = 488
        Me.Label8.Text = "4"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 28)
        Me.Label9.TabIndex = 487
        Me.Label9.Text = "3"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 28)
        Me.Label10.TabIndex = 486
        Me.Label10.Text = "2"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 28)
        Me.Label11.TabIndex = 485
        Me.Label11.Text = "1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTbl1_Thr5
        '
        Me.lblTbl1_Thr5.Location = New System.Drawing.Point(288, 194)
        Me.lblTbl1_Thr5.Name = "lblTbl1_Thr5"
        Me.lblTbl1_Thr5.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl1_Thr5.TabIndex = 484
        Me.lblTbl1_Thr5.Text = "."
        Me.lblTbl1_Thr5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl1_Thr5
        '
        Me.cboTbl1_Thr5.FormattingEnabled = True
        Me.cboTbl1_Thr5.Location = New System.Drawing.Point(32, 195)
        Me.cboTbl1_Thr5.Name = "cboTbl1_Thr5"
        Me.cboTbl1_Thr5.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl1_Thr5.TabIndex = 482
        '
        'lblTbl1_Thr4
        '
        Me.lblTbl1_Thr4.Location = New System.Drawing.Point(288, 162)
        Me.lblTbl1_Thr4.Name = "lblTbl1_Thr4"
        Me.lblTbl1_Thr4.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl1_Thr4.TabIndex = 481
        Me.lblTbl1_Thr4.Text = "."
        Me.lblTbl1_Thr4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl1_Thr4
        '
        Me.cboTbl1_Thr4.FormattingEnabled = True
        Me.cboTbl1_Thr4.Location = New System.Drawing.Point(32, 163)
        Me.cboTbl1_Thr4.Name = "cboTbl1_Thr4"
        Me.cboTbl1_Thr4.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl1_Thr4.TabIndex = 479
        '
        'lblTbl1_Thr3
        '
        Me.lblTbl1_Thr3.Location = New System.Drawing.Point(288, 130)
        Me.lblTbl1_Thr3.Name = "lblTbl1_Thr3"
        Me.lblTbl1_Thr3.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl1_Thr3.TabIndex = 478
        Me.lblTbl1_Thr3.Text = "."
        Me.lblTbl1_Thr3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl1_Thr3
        '
        Me.cboTbl1_Thr3.FormattingEnabled = True
        Me.cboTbl1_Thr3.Location = New System.Drawing.Point(32, 131)
        Me.cboTbl1_Thr3.Name = "cboTbl1_Thr3"
        Me.cboTbl1_Thr3.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl1_Thr3.TabIndex = 476
        '
        'lblTbl1_Thr2
        '
        Me.lblTbl1_Thr2.Location = New System.Drawing.Point(288, 98)
        Me.lblTbl1_Thr2.Name = "lblTbl1_Thr2"
        Me.lblTbl1_Thr2.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl1_Thr2.TabIndex = 475
        Me.lblTbl1_Thr2.Text = "."
        Me.lblTbl1_Thr2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl1_Thr2
        '
        Me.cboTbl1_Thr2.FormattingEnabled = True
        Me.cboTbl1_Thr2.Location = New System.Drawing.Point(32, 99)
        Me.cboTbl1_Thr2.Name = "cboTbl1_Thr2"
        Me.cboTbl1_Thr2.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl1_Thr2.TabIndex = 473
        '
        'lblTbl1_Thr1
        '
        Me.lblTbl1_Thr1.Location = New System.Drawing.Point(288, 66)
        Me.lblTbl1_Thr1.Name = "lblTbl1_Thr1"
        Me.lblTbl1_Thr1.Size = New System.Drawing.Size(46, 28)
        Me.lblTbl1_Thr1.TabIndex = 472
        Me.lblTbl1_Thr1.Text = "."
        Me.lblTbl1_Thr1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTbl1_Thr1
        '
        Me.cboTbl1_Thr1.FormattingEnabled = True
        Me.cboTbl1_Thr1.Location = New System.Drawing.Point(32, 67)
        Me.cboTbl1_Thr1.Name = "cboTbl1_Thr1"
        Me.cboTbl1_Thr1.Size = New System.Drawing.Size(166, 27)
        Me.cboTbl1_Thr1.TabIndex = 5
        '
        'numTbl1_Thr5
        '
        Me.numTbl1_Thr5.Location = New System.Drawing.Point(222, 194)
        Me.numTbl1_Thr5.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl1_Thr5.Name = "numTbl1_Thr5"
        Me.numTbl1_Thr5.Size = New System.Drawing.Size(60, 26)
        Me.numTbl1_Thr5.TabIndex = 4
        '
        'numTbl1_Thr4
        '
        Me.numTbl1_Thr4.Location = New System.Drawing.Point(222, 162)
        Me.numTbl1_Thr4.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl1_Thr4.Name = "numTbl1_Thr4"
        Me.numTbl1_Thr4.Size = New System.Drawing.Size(60, 26)
        Me.numTbl1_Thr4.TabIndex = 3
        '
        'numTbl1_Thr3
        '
        Me.numTbl1_Thr3.Location = New System.Drawing.Point(222, 130)
        Me.numTbl1_Thr3.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl1_Thr3.Name = "numTbl1_Thr3"
        Me.numTbl1_Thr3.Size = New System.Drawing.Size(60, 26)
        Me.numTbl1_Thr3.TabIndex = 2
        '
        'numTbl1_Thr2
        '
        Me.numTbl1_Thr2.Location = New System.Drawing.Point(222, 98)
        Me.numTbl1_Thr2.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl1_Thr2.Name = "numTbl1_Thr2"
        Me.numTbl1_Thr2.Size = New System.Drawing.Size(60, 26)
        Me.numTbl1_Thr2.TabIndex = 1
        '
        'numTbl1_Thr1
        '
        Me.numTbl1_Thr1.Location = New System.Drawing.Point(222, 66)
        Me.numTbl1_Thr1.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numTbl1_Thr1.Name = "numTbl1_Thr1"
        Me.numTbl1_Thr1.Size = New System.Drawing.Size(60, 26)
        Me.numTbl1_Thr1.TabIndex = 0
        '
        'btnSaveDtcHarm
        '
        Me.btnSaveDtcHarm.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcHarm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcHarm.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcHarm.Location = New System.Drawing.Point(1028, 579)
        Me.btnSaveDtcHarm.Name = "btnSaveDtcHarm"
        Me.btnSaveDtcHarm.Size = New System.Drawing.Size(112, 30)
        Me.btnSaveDtcHarm.TabIndex = 468
        Me.btnSaveDtcHarm.Text = "Save DTC"
        Me.btnSaveDtcHarm.UseVisualStyleBackColor = False
        '
        'grpBackup_HARM
        '
        Me.grpBackup_HARM.BackColor = System.Drawing.Color.Transparent
        Me.grpBackup_HARM.Controls.Add(Me.btnHarm_Load)
        Me.grpBackup_HARM.Controls.Add(Me.btnHarm_Save)
        Me.grpBackup_HARM.ForeColor = System.Drawing.Color.White
        Me.grpBackup_HARM.Location = New System.Drawing.Point(1011, 481)
        Me.grpBackup_HARM.Name = "grpBackup_HARM"
        Me.grpBackup_HARM.Size = New System.Drawing.Size(198, 65)
        Me.grpBackup_HARM.TabIndex = 467
        Me.grpBackup_HARM.TabStop = False
        Me.grpBackup_HARM.Text = "Backup Preferences"
        '
        'btnHarm_Load
        '
        Me.btnHarm_Load.BackColor = System.Drawing.Color.Silver
        Me.btnHarm_Load.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHarm_Load.ForeColor = System.Drawing.Color.Black
        Me.btnHarm_Load.Location = New System.Drawing.Point(17, 25)
        Me.btnHarm_Load.Name = "btnHarm_Load"
        Me.btnHarm_Load.Size = New System.Drawing.Size(69, 30)
        Me.btnHarm_Load.TabIndex = 30
        Me.btnHarm_Load.Text = "Load"
        Me.btnHarm_Load.UseVisualStyleBackColor = False
        '
        'btnHarm_Save
        '
        Me.btnHarm_Save.BackColor = System.Drawing.Color.Silver
        Me.btnHarm_Save.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHarm_Save.ForeColor = System.Drawing.Color.Black
        Me.btnHarm_Save.Location = New System.Drawing.Point(107, 25)
        Me.btnHarm_Save.Name = "btnHarm_Save"
        Me.btnHarm_Save.Size = New System.Drawing.Size(76, 30)
        Me.btnHarm_Save.TabIndex = 31
        Me.btnHarm_Save.Text = "Backup"
        Me.btnHarm_Save.UseVisualStyleBackColor = False
        '
        'pnlHarmGreen
        '
        Me.pnlHarmGreen.BackgroundImage = CType(resources.GetObject("pnlHarmGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlHarmGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHarmGreen.Location = New System.Drawing.Point(1146, 587)
        Me.pnlHarmGreen.Name = "pnlHarmGreen"
        Me.pnlHarmGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlHarmGreen.TabIndex = 470
        '
        'lblCallsignHARM
        '
        Me.lblCallsignHARM.AutoSize = True
        Me.lblCallsignHARM.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignHARM.ForeColor = System.Drawing.Color.White
        Me.lblCallsignHARM.Location = New System.Drawing.Point(515, 25)
        Me.lblCallsignHARM.Name = "lblCallsignHARM"
        Me.lblCallsignHARM.Size = New System.Drawing.Size(179, 19)
        Me.lblCallsignHARM.TabIndex = 449
        Me.lblCallsignHARM.Text = "No Callsign file loaded"
        '
        'pnlHarmRed
        '
        Me.pnlHarmRed.BackgroundImage = CType(resources.GetObject("pnlHarmRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlHarmRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHarmRed.Location = New System.Drawing.Point(1146, 587)
        Me.pnlHarmRed.Name = "pnlHarmRed"
    End Sub

End Class
