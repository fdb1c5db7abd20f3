Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.lblLine_1.Text = "1:"
        Me.tabThreats.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabThreats.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabThreats.Controls.Add(Me.lblPPT_TypeInfo)
        Me.tabThreats.Controls.Add(Me.lblPPT_RangeInfo)
        Me.tabThreats.Controls.Add(Me.grpPPTControls)
        Me.tabThreats.Controls.Add(Me.grpPPT)
        Me.tabThreats.Location = New System.Drawing.Point(4, 34)
        Me.tabThreats.Name = "tabThreats"
        Me.tabThreats.Size = New System.Drawing.Size(1242, 637)
        Me.tabThreats.TabIndex = 8
        Me.tabThreats.Text = "PPT"
        '
        'lblPPT_TypeInfo
        '
        Me.lblPPT_TypeInfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_TypeInfo.ForeColor = System.Drawing.Color.Red
        Me.lblPPT_TypeInfo.Location = New System.Drawing.Point(827, 465)
        Me.lblPPT_TypeInfo.Name = "lblPPT_TypeInfo"
        Me.lblPPT_TypeInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_TypeInfo.Size = New System.Drawing.Size(204, 20)
        Me.lblPPT_TypeInfo.TabIndex = 478
        Me.lblPPT_TypeInfo.Text = "Type not found in the PPT.ini"
        Me.lblPPT_TypeInfo.Visible = False
        '
        'lblPPT_RangeInfo
        '
        Me.lblPPT_RangeInfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RangeInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPPT_RangeInfo.Location = New System.Drawing.Point(488, 465)
        Me.lblPPT_RangeInfo.Name = "lblPPT_RangeInfo"
        Me.lblPPT_RangeInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_RangeInfo.Size = New System.Drawing.Size(288, 20)
        Me.lblPPT_RangeInfo.TabIndex = 477
        Me.lblPPT_RangeInfo.Text = "Range is not the same as in the PPT.ini"
        Me.lblPPT_RangeInfo.Visible = False
        '
        'grpPPTControls
        '
        Me.grpPPTControls.Controls.Add(Me.btnCopyPptCtoM)
        Me.grpPPTControls.Controls.Add(Me.btnPptInfo)
        Me.grpPPTControls.Controls.Add(Me.btnCopyPptMtoC)
        Me.grpPPTControls.Controls.Add(Me.lblPptCamp_TE)
        Me.grpPPTControls.Controls.Add(Me.btnSaveDtcPpt)
        Me.grpPPTControls.Controls.Add(Me.pnlPptMissionGreen)
        Me.grpPPTControls.Controls.Add(Me.lblPptMissionName)
        Me.grpPPTControls.Controls.Add(Me.lblPptCallsignName)
        Me.grpPPTControls.Controls.Add(Me.pnlPptCallsignGreen)
        Me.grpPPTControls.Controls.Add(Me.btnPptTE)
        Me.grpPPTControls.Controls.Add(Me.grpBackupPPT)
        Me.grpPPTControls.Controls.Add(Me.btnPPTCampaign)
        Me.grpPPTControls.Controls.Add(Me.btnClearPPT)
        Me.grpPPTControls.Controls.Add(Me.pnlPptCallsignRed)
        Me.grpPPTControls.Controls.Add(Me.pnlPptMissionRed)
        Me.grpPPTControls.ForeColor = System.Drawing.Color.White
        Me.grpPPTControls.Location = New System.Drawing.Point(20, 4)
        Me.grpPPTControls.Name = "grpPPTControls"
        Me.grpPPTControls.Size = New System.Drawing.Size(285, 458)
        Me.grpPPTControls.TabIndex = 476
        Me.grpPPTControls.TabStop = False
        '
        'btnCopyPptCtoM
        '
        Me.btnCopyPptCtoM.BackColor = System.Drawing.Color.Silver
        Me.btnCopyPptCtoM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyPptCtoM.ForeColor = System.Drawing.Color.Black
        Me.btnCopyPptCtoM.Location = New System.Drawing.Point(11, 208)
        Me.btnCopyPptCtoM.Name = "btnCopyPptCtoM"
        Me.btnCopyPptCtoM.Size = New System.Drawing.Size(262, 30)
        Me.btnCopyPptCtoM.TabIndex = 488
        Me.btnCopyPptCtoM.Text = "Copy Callsign.ini to Mission.ini"
        Me.btnCopyPptCtoM.UseVisualStyleBackColor = False
        '
        'btnPptInfo
        '
        Me.btnPptInfo.ForeColor = System.Drawing.Color.Black
        Me.btnPptInfo.Location = New System.Drawing.Point(230, 55)
        Me.btnPptInfo.Name = "btnPptInfo"
        Me.btnPptInfo.Size = New System.Drawing.Size(26, 26)
        Me.btnPptInfo.TabIndex = 487
        Me.btnPptInfo.Text = "?"
        Me.btnPptInfo.UseVisualStyleBackColor = True
        '
        'btnCopyPptMtoC
        '
        Me.btnCopyPptMtoC.BackColor = System.Drawing.Color.Silver
        Me.btnCopyPptMtoC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyPptMtoC.ForeColor = System.Drawing.Color.Black
        Me.btnCopyPptMtoC.Location = New System.Drawing.Point(11, 172)
        Me.btnCopyPptMtoC.Name = "btnCopyPptMtoC"
        Me.btnCopyPptMtoC.Size = New System.Drawing.Size(262, 30)
        Me.btnCopyPptMtoC.TabIndex = 486
        Me.btnCopyPptMtoC.Text = "Copy Mission.ini to Callsign.ini"
        Me.btnCopyPptMtoC.UseVisualStyleBackColor = False
        '
        'lblPptCamp_TE
        '
        Me.lblPptCamp_TE.BackColor = System.Drawing.Color.Transparent
        Me.lblPptCamp_TE.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblPptCamp_TE.ForeColor = System.Drawing.Color.White
        Me.lblPptCamp_TE.Location = New System.Drawing.Point(11, 12)
        Me.lblPptCamp_TE.Name = "lblPptCamp_TE"
        Me.lblPptCamp_TE.Size = New System.Drawing.Size(250, 32)
        Me.lblPptCamp_TE.TabIndex = 475
        Me.lblPptCamp_TE.Text = "Campaign coordinates"
        Me.lblPptCamp_TE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSaveDtcPpt
        '
        Me.btnSaveDtcPpt.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcPpt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcPpt.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDtcPpt.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcPpt.Location = New System.Drawing.Point(11, 281)
        Me.btnSaveDtcPpt.Name = "btnSaveDtcPpt"
        Me.btnSaveDtcPpt.Size = New System.Drawing.Size(262, 50)
        Me.btnSaveDtcPpt.TabIndex = 474
        Me.btnSaveDtcPpt.Text = "Save DTC"
        Me.btnSaveDtcPpt.UseVisualStyleBackColor = False
        '
        'pnlPptMissionGreen
        '
        Me.pnlPptMissionGreen.BackgroundImage = CType(resources.GetObject("pnlPptMissionGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlPptMissionGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlPptMissionGreen.Location = New System.Drawing.Point(112, 124)
        Me.pnlPptMissionGreen.Name = "pnlPptMissionGreen"
        Me.pnlPptMissionGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlPptMissionGreen.TabIndex = 472
        '
        'lblPptMissionName
        '
        Me.lblPptMissionName.BackColor = System.Drawing.Color.Transparent
        Me.lblPptMissionName.ForeColor = System.Drawing.Color.White
        Me.lblPptMissionName.Location = New System.Drawing.Point(11, 150)
        Me.lblPptMissionName.Name = "lblPptMissionName"
        Me.lblPptMissionName.Size = New System.Drawing.Size(200, 19)
        Me.lblPptMissionName.TabIndex = 468
        Me.lblPptMissionName.Text = "No Mission file loaded"
        '
        'lblPptCallsignName
        '
        Me.lblPptCallsignName.BackColor = System.Drawing.Color.Transparent
        Me.lblPptCallsignName.ForeColor = System.Drawing.Color.White
        Me.lblPptCallsignName.Location = New System.Drawing.Point(11, 86)
        Me.lblPptCallsignName.Name = "lblPptCallsignName"
        Me.lblPptCallsignName.Size = New System.Drawing.Size(200, 19)
        Me.lblPptCallsignName.TabIndex = 467
        Me.lblPptCallsignName.Text = "No Callsign file loaded"
        '
        'pnlPptCallsignGreen
        '
        Me.pnlPptCallsignGreen.BackgroundImage = CType(resources.GetObject("pnlPptCallsignGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlPptCallsignGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlPptCallsignGreen.Location = New System.Drawing.Point(112, 60)
        Me.pnlPptCallsignGreen.Name = "pnlPptCallsignGreen"
        Me.pnlPptCallsignGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlPptCallsignGreen.TabIndex = 471
        '
        'btnPptTE
        '
        Me.btnPptTE.BackColor = System.Drawing.Color.Silver
        Me.btnPptTE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPptTE.ForeColor = System.Drawing.Color.Black
        Me.btnPptTE.Location = New System.Drawing.Point(11, 117)
        Me.btnPptTE.Name = "btnPptTE"
        Me.btnPptTE.Size = New System.Drawing.Size(95, 30)
        Me.btnPptTE.TabIndex = 466
        Me.btnPptTE.Text = "Mission"
        Me.btnPptTE.UseVisualStyleBackColor = False
        '
        'grpBackupPPT
        '
        Me.grpBackupPPT.BackColor = System.Drawing.Color.Transparent
        Me.grpBackupPPT.Controls.Add(Me.btnLoad_PPT)
        Me.grpBackupPPT.Controls.Add(Me.btnSave_PPT)
        Me.grpBackupPPT.ForeColor = System.Drawing.Color.White
        Me.grpBackupPPT.Location = New System.Drawing.Point(11, 384)
        Me.grpBackupPPT.Name = "grpBackupPPT"
        Me.grpBackupPPT.Size = New System.Drawing.Size(264, 61)
        Me.grpBackupPPT.TabIndex = 457
        Me.grpBackupPPT.TabStop = False
        Me.grpBackupPPT.Text = "Backup Threats"
        '
        'btnLoad_PPT
        '
        Me.btnLoad_PPT.BackColor = System.Drawing.Color.Silver
        Me.btnLoad_PPT.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoad_PPT.ForeColor = System.Drawing.Color.Black
        Me.btnLoad_PPT.Location = New System.Drawing.Point(19, 23)
        Me.btnLoad_PPT.Name = "btnLoad_PPT"
        Me.btnLoad_PPT.Size = New System.Drawing.Size(95, 30)
        Me.btnLoad_PPT.TabIndex = 450
        Me.btnLoad_PPT.Text = "Load"
        Me.btnLoad_PPT.UseVisualStyleBackColor = False
        '
        'btnSave_PPT
        '
        Me.btnSave_PPT.BackColor = System.Drawing.Color.Silver
        Me.btnSave_PPT.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave_PPT.ForeColor = System.Drawing.Color.Black
        Me.btnSave_PPT.Location = New System.Drawing.Point(150, 23)
        Me.btnSave_PPT.Name = "btnSave_PPT"
        Me.btnSave_PPT.Size = New System.Drawing.Size(95, 30)
        Me.btnSave_PPT.TabIndex = 449
        Me.btnSave_PPT.Text = "Backup"
        Me.btnSave_PPT.UseVisualStyleBackColor = False
        '
        'btnPPTCampaign
        '
        Me.btnPPTCampaign.BackColor = System.Drawing.Color.Silver
        Me.btnPPTCampaign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPPTCampaign.ForeColor = System.Drawing.Color.Black
        Me.btnPPTCampaign.Location = New System.Drawing.Point(11, 53)
        Me.btnPPTCampaign.Name = "btnPPTCampaign"
        Me.btnPPTCampaign.Size = New System.Drawing.Size(95, 30)
        Me.btnPPTCampaign.TabIndex = 465
        Me.btnPPTCampaign.Text = "Callsign"
        Me.btnPPTCampaign.UseVisualStyleBackColor = False
        '
        'btnClearPPT
        '
        Me.btnClearPPT.BackColor = System.Drawing.Color.Silver
        Me.btnClearPPT.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearPPT.ForeColor = System.Drawing.Color.Black
        Me.btnClearPPT.Location = New System.Drawing.Point(11, 245)
        Me.btnClearPPT.Name = "btnClearPPT"
        Me.btnClearPPT.Size = New System.Drawing.Size(262, 30)
        Me.btnClearPPT.TabIndex = 458
        Me.btnClearPPT.Text = "Clear All PPTs"
        Me.btnClearPPT.UseVisualStyleBackColor = False
        '
        'pnlPptCallsignRed
        '
        Me.pnlPptCallsignRed.BackgroundImage = CType(resources.GetObject("pnlPptCallsignRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlPptCallsignRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlPptCallsignRed.Location = New System.Drawing.Point(112, 60)
        Me.pnlPptCallsignRed.Name = "pnlPptCallsignRed"
        Me.pnlPptCallsignRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlPptCallsignRed.TabIndex = 469
        '
        'pnlPptMissionRed
        '
        Me.pnlPptMissionRed.BackgroundImage = CType(resources.GetObject("pnlPptMissionRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlPptMissionRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlPptMissionRed.Location = New System.Drawing.Point(112, 124)
        Me.pnlPptMissionRed.Name = "pnlPptMissionRed"
        Me.pnlPptMissionRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlPptMissionRed.TabIndex = 470
        '
        'grpPPT
        '
        Me.grpPPT.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.grpPPT.BackColor = System.Drawing.Color.Transparent
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_14)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_13)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_12)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_11)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_10)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_9)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_8)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_7)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_6)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_5)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_15)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_4)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_1)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_3)
        Me.grpPPT.Controls.Add(Me.lblPPT_Elv_2)
        Me.grpPPT.Controls.Add(Me.btnPPT_15)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_14)
        Me.grpPPT.Controls.Add(Me.lblP_E_15)
        Me.grpPPT.Controls.Add(Me.btnPPT_14)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_15)
        Me.grpPPT.Controls.Add(Me.btnPPT_13)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_13)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_15)
        Me.grpPPT.Controls.Add(Me.btnPPT_12)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_15)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_12)
        Me.grpPPT.Controls.Add(Me.btnPPT_11)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_15)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_14)
        Me.grpPPT.Controls.Add(Me.btnPPT_10)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_11)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_13)
        Me.grpPPT.Controls.Add(Me.btnPPT_9)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_12)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_10)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_11)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_10)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_9)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_9)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_8)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_8)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_7)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_6)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_7)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_5)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_4)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_6)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_3)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_2)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_5)
        Me.grpPPT.Controls.Add(Me.lblPPT_T_1)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_14)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_13)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_15)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_12)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_11)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_10)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_9)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_8)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_7)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_4)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_6)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_1)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_3)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_5)
        Me.grpPPT.Controls.Add(Me.lblPPT_RNG_2)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_4)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_3)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_2)
        Me.grpPPT.Controls.Add(Me.lblPPT_E_1)
        Me.grpPPT.Controls.Add(Me.lblP_E_14)
        Me.grpPPT.Controls.Add(Me.lblP_E_13)
        Me.grpPPT.Controls.Add(Me.lblP_E_12)
        Me.grpPPT.Controls.Add(Me.lblP_E_11)
        Me.grpPPT.Controls.Add(Me.lblP_E_10)
        Me.grpPPT.Controls.Add(Me.lblP_E_9)
        Me.grpPPT.Controls.Add(Me.lblP_E_8)
        Me.grpPPT.Controls.Add(Me.lblP_E_7)
        Me.grpPPT.Controls.Add(Me.lblP_E_6)
        Me.grpPPT.Controls.Add(Me.lblP_E_5)
        Me.grpPPT.Controls.Add(Me.lblP_E_4)
        Me.grpPPT.Controls.Add(Me.lblP_E_3)
        Me.grpPPT.Controls.Add(Me.lblP_E_2)
        Me.grpPPT.Controls.Add(Me.lblP_E_1)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_14)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_13)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_12)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_11)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_10)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_9)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_8)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_7)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_6)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_5)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_4)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_3)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_2)
        Me.grpPPT.Controls.Add(Me.lblPPT_N_1)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_14)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_13)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_12)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_11)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_10)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_9)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_8)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_7)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_6)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_5)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_4)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_3)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_2)
        Me.grpPPT.Controls.Add(Me.lblPPT_Name_1)
        Me.grpPPT.Controls.Add(Me.lblPPT_13)
        Me.grpPPT.Controls.Add(Me.lblPPT_15)
        Me.grpPPT.Controls.Add(Me.lblPPT_14)
        Me.grpPPT.Controls.Add(Me.lblPPT_12)
        Me.grpPPT.Controls.Add(Me.lblPPT_11)
        Me.grpPPT.Controls.Add(Me.lblPPT_10)
        Me.grpPPT.Controls.Add(Me.lblPPT_9)
        Me.grpPPT.Controls.Add(Me.lblPPT_8)
        Me.grpPPT.Controls.Add(Me.lblPPT_7)
        Me.grpPPT.Controls.Add(Me.lblPPT_6)
        Me.grpPPT.Controls.Add(Me.lblPPT_5)
        Me.grpPPT.Controls.Add(Me.lblPPT_4)
        Me.grpPPT.Controls.Add(Me.lblPPT_3)
        Me.grpPPT.Controls.Add(Me.lblPPT_2)
        Me.grpPPT.Controls.Add(Me.lblPPT_1)
        Me.grpPPT.Controls.Add(Me.btnPPT_8)
        Me.grpPPT.Controls.Add(Me.btnPPT_7)
        Me.grpPPT.Controls.Add(Me.btnPPT_6)
        Me.grpPPT.Controls.Add(Me.btnPPT_5)
        Me.grpPPT.Controls.Add(Me.btnPPT_4)
        Me.grpPPT.Controls.Add(Me.btnPPT_3)
        Me.grpPPT.Controls.Add(Me.btnPPT_2)
        Me.grpPPT.Controls.Add(Me.btnPPT_1)
        Me.grpPPT.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPPT.ForeColor = System.Drawing.Color.White
        Me.grpPPT.Location = New System.Drawing.Point(347, 4)
        Me.grpPPT.Name = "grpPPT"
        Me.grpPPT.Size = New System.Drawing.Size(750, 458)
        Me.grpPPT.TabIndex = 443
        Me.grpPPT.TabStop = False
        '
        'lblPPT_Elv_14
        '
        Me.lblPPT_Elv_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_14.Location = New System.Drawing.Point(285, 398)
        Me.lblPPT_Elv_14.Name = "lblPPT_Elv_14"
        Me.lblPPT_Elv_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_14.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_14.TabIndex = 462
        Me.lblPPT_Elv_14.Text = "0"
        Me.lblPPT_Elv_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_14.Visible = False
        '
        'lblPPT_Elv_13
        '
        Me.lblPPT_Elv_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_13.Location = New System.Drawing.Point(285, 369)
        Me.lblPPT_Elv_13.Name = "lblPPT_Elv_13"
        Me.lblPPT_Elv_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_13.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_13.TabIndex = 461
        Me.lblPPT_Elv_13.Text = "0"
        Me.lblPPT_Elv_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_13.Visible = False
        '
        'lblPPT_Elv_12
        '
        Me.lblPPT_Elv_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_12.Location = New System.Drawing.Point(285, 340)
        Me.lblPPT_Elv_12.Name = "lblPPT_Elv_12"
        Me.lblPPT_Elv_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_12.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_12.TabIndex = 460
        Me.lblPPT_Elv_12.Text = "0"
        Me.lblPPT_Elv_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_12.Visible = False
        '
        'lblPPT_Elv_11
        '
        Me.lblPPT_Elv_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_11.Location = New System.Drawing.Point(285, 311)
        Me.lblPPT_Elv_11.Name = "lblPPT_Elv_11"
        Me.lblPPT_Elv_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_11.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_11.TabIndex = 459
        Me.lblPPT_Elv_11.Text = "0"
        Me.lblPPT_Elv_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_11.Visible = False
        '
        'lblPPT_Elv_10
        '
        Me.lblPPT_Elv_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_10.Location = New System.Drawing.Point(285, 282)
        Me.lblPPT_Elv_10.Name = "lblPPT_Elv_10"
        Me.lblPPT_Elv_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_10.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_10.TabIndex = 458
        Me.lblPPT_Elv_10.Text = "0"
        Me.lblPPT_Elv_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_10.Visible = False
        '
        'lblPPT_Elv_9
        '
        Me.lblPPT_Elv_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_9.Location = New System.Drawing.Point(285, 253)
        Me.lblPPT_Elv_9.Name = "lblPPT_Elv_9"
        Me.lblPPT_Elv_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_9.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_9.TabIndex = 457
        Me.lblPPT_Elv_9.Text = "0"
        Me.lblPPT_Elv_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_9.Visible = False
        '
        'lblPPT_Elv_8
        '
        Me.lblPPT_Elv_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_8.Location = New System.Drawing.Point(285, 223)
        Me.lblPPT_Elv_8.Name = "lblPPT_Elv_8"
        Me.lblPPT_Elv_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_8.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_8.TabIndex = 456
        Me.lblPPT_Elv_8.Text = "0"
        Me.lblPPT_Elv_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_8.Visible = False
        '
        'lblPPT_Elv_7
        '
        Me.lblPPT_Elv_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_7.Location = New System.Drawing.Point(285, 194)
        Me.lblPPT_Elv_7.Name = "lblPPT_Elv_7"
        Me.lblPPT_Elv_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_7.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_7.TabIndex = 455
        Me.lblPPT_Elv_7.Text = "0"
        Me.lblPPT_Elv_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_7.Visible = False
        '
        'lblPPT_Elv_6
        '
        Me.lblPPT_Elv_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_6.Location = New System.Drawing.Point(285, 165)
        Me.lblPPT_Elv_6.Name = "lblPPT_Elv_6"
        Me.lblPPT_Elv_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_6.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_6.TabIndex = 454
        Me.lblPPT_Elv_6.Text = "0"
        Me.lblPPT_Elv_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_6.Visible = False
        '
        'lblPPT_Elv_5
        '
        Me.lblPPT_Elv_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_5.Location = New System.Drawing.Point(285, 136)
        Me.lblPPT_Elv_5.Name = "lblPPT_Elv_5"
        Me.lblPPT_Elv_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_5.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_5.TabIndex = 453
        Me.lblPPT_Elv_5.Text = "0"
        Me.lblPPT_Elv_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_5.Visible = False
        '
        'lblPPT_Elv_15
        '
        Me.lblPPT_Elv_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_15.Location = New System.Drawing.Point(285, 427)
        Me.lblPPT_Elv_15.Name = "lblPPT_Elv_15"
        Me.lblPPT_Elv_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_15.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_15.TabIndex = 448
        Me.lblPPT_Elv_15.Text = "0"
        Me.lblPPT_Elv_15.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_15.Visible = False
        '
        'lblPPT_Elv_4
        '
        Me.lblPPT_Elv_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_4.Location = New System.Drawing.Point(285, 107)
        Me.lblPPT_Elv_4.Name = "lblPPT_Elv_4"
        Me.lblPPT_Elv_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_4.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_4.TabIndex = 452
        Me.lblPPT_Elv_4.Text = "0"
        Me.lblPPT_Elv_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_4.Visible = False
        '
        'lblPPT_Elv_1
        '
        Me.lblPPT_Elv_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_1.Location = New System.Drawing.Point(285, 20)
        Me.lblPPT_Elv_1.Name = "lblPPT_Elv_1"
        Me.lblPPT_Elv_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_1.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_1.TabIndex = 449
        Me.lblPPT_Elv_1.Text = "0"
        Me.lblPPT_Elv_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_1.Visible = False
        '
        'lblPPT_Elv_3
        '
        Me.lblPPT_Elv_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_3.Location = New System.Drawing.Point(285, 78)
        Me.lblPPT_Elv_3.Name = "lblPPT_Elv_3"
        Me.lblPPT_Elv_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_3.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_3.TabIndex = 451
        Me.lblPPT_Elv_3.Text = "0"
        Me.lblPPT_Elv_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_3.Visible = False
        '
        'lblPPT_Elv_2
        '
        Me.lblPPT_Elv_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Elv_2.Location = New System.Drawing.Point(285, 49)
        Me.lblPPT_Elv_2.Name = "lblPPT_Elv_2"
        Me.lblPPT_Elv_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Elv_2.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_Elv_2.TabIndex = 450
        Me.lblPPT_Elv_2.Text = "0"
        Me.lblPPT_Elv_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPPT_Elv_2.Visible = False
        '
        'btnPPT_15
        '
        Me.btnPPT_15.BackColor = System.Drawing.Color.Silver
        Me.btnPPT_15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPPT_15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPT_15.ForeColor = System.Drawing.Color.Black
        Me.btnPPT_15.Location = New System.Drawing.Point(664, 422)
        Me.btnPPT_15.Name = "btnPPT_15"
        Me.btnPPT_15.Size = New System.Drawing.Size(80, 26)
        Me.btnPPT_15.TabIndex = 299
        Me.btnPPT_15.Text = "Change 70"
        Me.btnPPT_15.UseVisualStyleBackColor = False
        '
        'lblPPT_RNG_14
        '
        Me.lblPPT_RNG_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_14.Location = New System.Drawing.Point(363, 398)
        Me.lblPPT_RNG_14.Name = "lblPPT_RNG_14"
        Me.lblPPT_RNG_14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_14.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_14.TabIndex = 447
        Me.lblPPT_RNG_14.Text = "151.0nm"
        Me.lblPPT_RNG_14.Visible = False
        '
        'lblP_E_15
        '
        Me.lblP_E_15.AutoSize = True
        Me.lblP_E_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP_E_15.Location = New System.Drawing.Point(162, 427)
        Me.lblP_E_15.Name = "lblP_E_15"
        Me.lblP_E_15.Size = New System.Drawing.Size(28, 18)
        Me.lblP_E_15.TabIndex = 370
        Me.lblP_E_15.Text = "- E"
        '
        'btnPPT_14
        '
        Me.btnPPT_14.BackColor = System.Drawing.Color.Silver
        Me.btnPPT_14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPPT_14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPT_14.ForeColor = System.Drawing.Color.Black
        Me.btnPPT_14.Location = New System.Drawing.Point(664, 393)
        Me.btnPPT_14.Name = "btnPPT_14"
        Me.btnPPT_14.Size = New System.Drawing.Size(80, 26)
        Me.btnPPT_14.TabIndex = 313
        Me.btnPPT_14.Text = "Change 69"
        Me.btnPPT_14.UseVisualStyleBackColor = False
        '
        'lblPPT_T_15
        '
        Me.lblPPT_T_15.AutoSize = True
        Me.lblPPT_T_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_15.Location = New System.Drawing.Point(438, 427)
        Me.lblPPT_T_15.Name = "lblPPT_T_15"
        Me.lblPPT_T_15.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_15.TabIndex = 418
        Me.lblPPT_T_15.Text = "Type:"
        '
        'btnPPT_13
        '
        Me.btnPPT_13.BackColor = System.Drawing.Color.Silver
        Me.btnPPT_13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPPT_13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPT_13.ForeColor = System.Drawing.Color.Black
        Me.btnPPT_13.Location = New System.Drawing.Point(664, 364)
        Me.btnPPT_13.Name = "btnPPT_13"
        Me.btnPPT_13.Size = New System.Drawing.Size(80, 26)
        Me.btnPPT_13.TabIndex = 312
        Me.btnPPT_13.Text = "Change 68"
        Me.btnPPT_13.UseVisualStyleBackColor = False
        '
        'lblPPT_RNG_13
        '
        Me.lblPPT_RNG_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_13.Location = New System.Drawing.Point(363, 369)
        Me.lblPPT_RNG_13.Name = "lblPPT_RNG_13"
        Me.lblPPT_RNG_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_13.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_13.TabIndex = 446
        Me.lblPPT_RNG_13.Text = "151.0nm"
        Me.lblPPT_RNG_13.Visible = False
        '
        'lblPPT_Name_15
        '
        Me.lblPPT_Name_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_Name_15.Location = New System.Drawing.Point(480, 427)
        Me.lblPPT_Name_15.Name = "lblPPT_Name_15"
        Me.lblPPT_Name_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPPT_Name_15.Size = New System.Drawing.Size(180, 20)
        Me.lblPPT_Name_15.TabIndex = 323
        Me.lblPPT_Name_15.Text = "SA-15"
        Me.lblPPT_Name_15.Visible = False
        '
        'btnPPT_12
        '
        Me.btnPPT_12.BackColor = System.Drawing.Color.Silver
        Me.btnPPT_12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPPT_12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPT_12.ForeColor = System.Drawing.Color.Black
        Me.btnPPT_12.Location = New System.Drawing.Point(664, 335)
        Me.btnPPT_12.Name = "btnPPT_12"
        Me.btnPPT_12.Size = New System.Drawing.Size(80, 26)
        Me.btnPPT_12.TabIndex = 311
        Me.btnPPT_12.Text = "Change 67"
        Me.btnPPT_12.UseVisualStyleBackColor = False
        '
        'lblPPT_E_15
        '
        Me.lblPPT_E_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_15.Location = New System.Drawing.Point(188, 427)
        Me.lblPPT_E_15.Name = "lblPPT_E_15"
        Me.lblPPT_E_15.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_15.TabIndex = 394
        Me.lblPPT_E_15.Text = "000,00.000"
        Me.lblPPT_E_15.Visible = False
        '
        'lblPPT_RNG_12
        '
        Me.lblPPT_RNG_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_12.Location = New System.Drawing.Point(363, 340)
        Me.lblPPT_RNG_12.Name = "lblPPT_RNG_12"
        Me.lblPPT_RNG_12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_12.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_12.TabIndex = 445
        Me.lblPPT_RNG_12.Text = "151.0nm"
        Me.lblPPT_RNG_12.Visible = False
        '
        'btnPPT_11
        '
        Me.btnPPT_11.BackColor = System.Drawing.Color.Silver
        Me.btnPPT_11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPPT_11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPT_11.ForeColor = System.Drawing.Color.Black
        Me.btnPPT_11.Location = New System.Drawing.Point(664, 306)
        Me.btnPPT_11.Name = "btnPPT_11"
        Me.btnPPT_11.Size = New System.Drawing.Size(80, 26)
        Me.btnPPT_11.TabIndex = 310
        Me.btnPPT_11.Text = "Change 66"
        Me.btnPPT_11.UseVisualStyleBackColor = False
        '
        'lblPPT_N_15
        '
        Me.lblPPT_N_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_N_15.Location = New System.Drawing.Point(85, 427)
        Me.lblPPT_N_15.Name = "lblPPT_N_15"
        Me.lblPPT_N_15.Size = New System.Drawing.Size(80, 18)
        Me.lblPPT_N_15.TabIndex = 257
        Me.lblPPT_N_15.Text = "00,00.000"
        Me.lblPPT_N_15.Visible = False
        '
        'lblPPT_T_14
        '
        Me.lblPPT_T_14.AutoSize = True
        Me.lblPPT_T_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_14.Location = New System.Drawing.Point(438, 398)
        Me.lblPPT_T_14.Name = "lblPPT_T_14"
        Me.lblPPT_T_14.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_14.TabIndex = 432
        Me.lblPPT_T_14.Text = "Type:"
        '
        'btnPPT_10
        '
        Me.btnPPT_10.BackColor = System.Drawing.Color.Silver
        Me.btnPPT_10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPPT_10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPT_10.ForeColor = System.Drawing.Color.Black
        Me.btnPPT_10.Location = New System.Drawing.Point(664, 277)
        Me.btnPPT_10.Name = "btnPPT_10"
        Me.btnPPT_10.Size = New System.Drawing.Size(80, 26)
        Me.btnPPT_10.TabIndex = 309
        Me.btnPPT_10.Text = "Change 65"
        Me.btnPPT_10.UseVisualStyleBackColor = False
        '
        'lblPPT_RNG_11
        '
        Me.lblPPT_RNG_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_11.Location = New System.Drawing.Point(363, 311)
        Me.lblPPT_RNG_11.Name = "lblPPT_RNG_11"
        Me.lblPPT_RNG_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_11.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_11.TabIndex = 444
        Me.lblPPT_RNG_11.Text = "151.0nm"
        Me.lblPPT_RNG_11.Visible = False
        '
        'lblPPT_T_13
        '
        Me.lblPPT_T_13.AutoSize = True
        Me.lblPPT_T_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_13.Location = New System.Drawing.Point(438, 369)
        Me.lblPPT_T_13.Name = "lblPPT_T_13"
        Me.lblPPT_T_13.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_13.TabIndex = 431
        Me.lblPPT_T_13.Text = "Type:"
        '
        'btnPPT_9
        '
        Me.btnPPT_9.BackColor = System.Drawing.Color.Silver
        Me.btnPPT_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPPT_9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPT_9.ForeColor = System.Drawing.Color.Black
        Me.btnPPT_9.Location = New System.Drawing.Point(664, 248)
        Me.btnPPT_9.Name = "btnPPT_9"
        Me.btnPPT_9.Size = New System.Drawing.Size(80, 26)
        Me.btnPPT_9.TabIndex = 308
        Me.btnPPT_9.Text = "Change 64"
        Me.btnPPT_9.UseVisualStyleBackColor = False
        '
        'lblPPT_T_12
        '
        Me.lblPPT_T_12.AutoSize = True
        Me.lblPPT_T_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_12.Location = New System.Drawing.Point(438, 340)
        Me.lblPPT_T_12.Name = "lblPPT_T_12"
        Me.lblPPT_T_12.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_12.TabIndex = 430
        Me.lblPPT_T_12.Text = "Type:"
        '
        'lblPPT_RNG_10
        '
        Me.lblPPT_RNG_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_10.Location = New System.Drawing.Point(363, 282)
        Me.lblPPT_RNG_10.Name = "lblPPT_RNG_10"
        Me.lblPPT_RNG_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_10.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_10.TabIndex = 443
        Me.lblPPT_RNG_10.Text = "151.0nm"
        Me.lblPPT_RNG_10.Visible = False
        '
        'lblPPT_T_11
        '
        Me.lblPPT_T_11.AutoSize = True
        Me.lblPPT_T_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_11.Location = New System.Drawing.Point(438, 311)
        Me.lblPPT_T_11.Name = "lblPPT_T_11"
        Me.lblPPT_T_11.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_11.TabIndex = 429
        Me.lblPPT_T_11.Text = "Type:"
        '
        'lblPPT_T_10
        '
        Me.lblPPT_T_10.AutoSize = True
        Me.lblPPT_T_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_10.Location = New System.Drawing.Point(438, 282)
        Me.lblPPT_T_10.Name = "lblPPT_T_10"
        Me.lblPPT_T_10.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_10.TabIndex = 428
        Me.lblPPT_T_10.Text = "Type:"
        '
        'lblPPT_RNG_9
        '
        Me.lblPPT_RNG_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_9.Location = New System.Drawing.Point(363, 253)
        Me.lblPPT_RNG_9.Name = "lblPPT_RNG_9"
        Me.lblPPT_RNG_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_9.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_9.TabIndex = 442
        Me.lblPPT_RNG_9.Text = "151.0nm"
        Me.lblPPT_RNG_9.Visible = False
        '
        'lblPPT_T_9
        '
        Me.lblPPT_T_9.AutoSize = True
        Me.lblPPT_T_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_9.Location = New System.Drawing.Point(438, 253)
        Me.lblPPT_T_9.Name = "lblPPT_T_9"
        Me.lblPPT_T_9.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_9.TabIndex = 427
        Me.lblPPT_T_9.Text = "Type:"
        '
        'lblPPT_T_8
        '
        Me.lblPPT_T_8.AutoSize = True
        Me.lblPPT_T_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_8.Location = New System.Drawing.Point(438, 223)
        Me.lblPPT_T_8.Name = "lblPPT_T_8"
        Me.lblPPT_T_8.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_8.TabIndex = 426
        Me.lblPPT_T_8.Text = "Type:"
        '
        'lblPPT_RNG_8
        '
        Me.lblPPT_RNG_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_8.Location = New System.Drawing.Point(363, 223)
        Me.lblPPT_RNG_8.Name = "lblPPT_RNG_8"
        Me.lblPPT_RNG_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_8.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_8.TabIndex = 441
        Me.lblPPT_RNG_8.Text = "151.0nm"
        Me.lblPPT_RNG_8.Visible = False
        '
        'lblPPT_T_7
        '
        Me.lblPPT_T_7.AutoSize = True
        Me.lblPPT_T_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_7.Location = New System.Drawing.Point(438, 194)
        Me.lblPPT_T_7.Name = "lblPPT_T_7"
        Me.lblPPT_T_7.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_7.TabIndex = 425
        Me.lblPPT_T_7.Text = "Type:"
        '
        'lblPPT_T_6
        '
        Me.lblPPT_T_6.AutoSize = True
        Me.lblPPT_T_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_6.Location = New System.Drawing.Point(438, 165)
        Me.lblPPT_T_6.Name = "lblPPT_T_6"
        Me.lblPPT_T_6.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_6.TabIndex = 424
        Me.lblPPT_T_6.Text = "Type:"
        '
        'lblPPT_RNG_7
        '
        Me.lblPPT_RNG_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_7.Location = New System.Drawing.Point(363, 194)
        Me.lblPPT_RNG_7.Name = "lblPPT_RNG_7"
        Me.lblPPT_RNG_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_7.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_7.TabIndex = 440
        Me.lblPPT_RNG_7.Text = "151.0nm"
        Me.lblPPT_RNG_7.Visible = False
        '
        'lblPPT_T_5
        '
        Me.lblPPT_T_5.AutoSize = True
        Me.lblPPT_T_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_5.Location = New System.Drawing.Point(438, 136)
        Me.lblPPT_T_5.Name = "lblPPT_T_5"
        Me.lblPPT_T_5.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_5.TabIndex = 423
        Me.lblPPT_T_5.Text = "Type:"
        '
        'lblPPT_T_4
        '
        Me.lblPPT_T_4.AutoSize = True
        Me.lblPPT_T_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_4.Location = New System.Drawing.Point(438, 107)
        Me.lblPPT_T_4.Name = "lblPPT_T_4"
        Me.lblPPT_T_4.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_4.TabIndex = 422
        Me.lblPPT_T_4.Text = "Type:"
        '
        'lblPPT_RNG_6
        '
        Me.lblPPT_RNG_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_6.Location = New System.Drawing.Point(363, 165)
        Me.lblPPT_RNG_6.Name = "lblPPT_RNG_6"
        Me.lblPPT_RNG_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_6.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_6.TabIndex = 439
        Me.lblPPT_RNG_6.Text = "151.0nm"
        Me.lblPPT_RNG_6.Visible = False
        '
        'lblPPT_T_3
        '
        Me.lblPPT_T_3.AutoSize = True
        Me.lblPPT_T_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_3.Location = New System.Drawing.Point(438, 78)
        Me.lblPPT_T_3.Name = "lblPPT_T_3"
        Me.lblPPT_T_3.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_3.TabIndex = 421
        Me.lblPPT_T_3.Text = "Type:"
        '
        'lblPPT_T_2
        '
        Me.lblPPT_T_2.AutoSize = True
        Me.lblPPT_T_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_2.Location = New System.Drawing.Point(438, 49)
        Me.lblPPT_T_2.Name = "lblPPT_T_2"
        Me.lblPPT_T_2.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_2.TabIndex = 420
        Me.lblPPT_T_2.Text = "Type:"
        '
        'lblPPT_RNG_5
        '
        Me.lblPPT_RNG_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_5.Location = New System.Drawing.Point(363, 136)
        Me.lblPPT_RNG_5.Name = "lblPPT_RNG_5"
        Me.lblPPT_RNG_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_5.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_5.TabIndex = 438
        Me.lblPPT_RNG_5.Text = "151.0nm"
        Me.lblPPT_RNG_5.Visible = False
        '
        'lblPPT_T_1
        '
        Me.lblPPT_T_1.AutoSize = True
        Me.lblPPT_T_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_T_1.Location = New System.Drawing.Point(438, 20)
        Me.lblPPT_T_1.Name = "lblPPT_T_1"
        Me.lblPPT_T_1.Size = New System.Drawing.Size(45, 18)
        Me.lblPPT_T_1.TabIndex = 419
        Me.lblPPT_T_1.Text = "Type:"
        '
        'lblPPT_E_14
        '
        Me.lblPPT_E_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_14.Location = New System.Drawing.Point(188, 398)
        Me.lblPPT_E_14.Name = "lblPPT_E_14"
        Me.lblPPT_E_14.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_14.TabIndex = 408
        Me.lblPPT_E_14.Text = "000,00.000"
        Me.lblPPT_E_14.Visible = False
        '
        'lblPPT_E_13
        '
        Me.lblPPT_E_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_13.Location = New System.Drawing.Point(188, 369)
        Me.lblPPT_E_13.Name = "lblPPT_E_13"
        Me.lblPPT_E_13.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_13.TabIndex = 407
        Me.lblPPT_E_13.Text = "000,00.000"
        Me.lblPPT_E_13.Visible = False
        '
        'lblPPT_RNG_15
        '
        Me.lblPPT_RNG_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_15.Location = New System.Drawing.Point(363, 427)
        Me.lblPPT_RNG_15.Name = "lblPPT_RNG_15"
        Me.lblPPT_RNG_15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_15.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_15.TabIndex = 433
        Me.lblPPT_RNG_15.Text = "151.0nm"
        Me.lblPPT_RNG_15.Visible = False
        '
        'lblPPT_E_12
        '
        Me.lblPPT_E_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_12.Location = New System.Drawing.Point(188, 340)
        Me.lblPPT_E_12.Name = "lblPPT_E_12"
        Me.lblPPT_E_12.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_12.TabIndex = 406
        Me.lblPPT_E_12.Text = "000,00.000"
        Me.lblPPT_E_12.Visible = False
        '
        'lblPPT_E_11
        '
        Me.lblPPT_E_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_11.Location = New System.Drawing.Point(188, 311)
        Me.lblPPT_E_11.Name = "lblPPT_E_11"
        Me.lblPPT_E_11.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_11.TabIndex = 405
        Me.lblPPT_E_11.Text = "000,00.000"
        Me.lblPPT_E_11.Visible = False
        '
        'lblPPT_E_10
        '
        Me.lblPPT_E_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_10.Location = New System.Drawing.Point(188, 282)
        Me.lblPPT_E_10.Name = "lblPPT_E_10"
        Me.lblPPT_E_10.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_10.TabIndex = 404
        Me.lblPPT_E_10.Text = "000,00.000"
        Me.lblPPT_E_10.Visible = False
        '
        'lblPPT_E_9
        '
        Me.lblPPT_E_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_9.Location = New System.Drawing.Point(188, 253)
        Me.lblPPT_E_9.Name = "lblPPT_E_9"
        Me.lblPPT_E_9.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_9.TabIndex = 403
        Me.lblPPT_E_9.Text = "000,00.000"
        Me.lblPPT_E_9.Visible = False
        '
        'lblPPT_E_8
        '
        Me.lblPPT_E_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_8.Location = New System.Drawing.Point(188, 223)
        Me.lblPPT_E_8.Name = "lblPPT_E_8"
        Me.lblPPT_E_8.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_8.TabIndex = 402
        Me.lblPPT_E_8.Text = "000,00.000"
        Me.lblPPT_E_8.Visible = False
        '
        'lblPPT_E_7
        '
        Me.lblPPT_E_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_7.Location = New System.Drawing.Point(188, 194)
        Me.lblPPT_E_7.Name = "lblPPT_E_7"
        Me.lblPPT_E_7.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_7.TabIndex = 401
        Me.lblPPT_E_7.Text = "000,00.000"
        Me.lblPPT_E_7.Visible = False
        '
        'lblPPT_RNG_4
        '
        Me.lblPPT_RNG_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_4.Location = New System.Drawing.Point(363, 107)
        Me.lblPPT_RNG_4.Name = "lblPPT_RNG_4"
        Me.lblPPT_RNG_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_4.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_4.TabIndex = 437
        Me.lblPPT_RNG_4.Text = "151.0nm"
        Me.lblPPT_RNG_4.Visible = False
        '
        'lblPPT_E_6
        '
        Me.lblPPT_E_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_6.Location = New System.Drawing.Point(188, 165)
        Me.lblPPT_E_6.Name = "lblPPT_E_6"
        Me.lblPPT_E_6.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_6.TabIndex = 400
        Me.lblPPT_E_6.Text = "000,00.000"
        Me.lblPPT_E_6.Visible = False
        '
        'lblPPT_RNG_1
        '
        Me.lblPPT_RNG_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_1.Location = New System.Drawing.Point(363, 20)
        Me.lblPPT_RNG_1.Name = "lblPPT_RNG_1"
        Me.lblPPT_RNG_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_1.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_1.TabIndex = 434
        Me.lblPPT_RNG_1.Text = "151.0nm"
        Me.lblPPT_RNG_1.Visible = False
        '
        'lblPPT_RNG_3
        '
        Me.lblPPT_RNG_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_3.Location = New System.Drawing.Point(363, 78)
        Me.lblPPT_RNG_3.Name = "lblPPT_RNG_3"
        Me.lblPPT_RNG_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_3.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_3.TabIndex = 436
        Me.lblPPT_RNG_3.Text = "151.0nm"
        Me.lblPPT_RNG_3.Visible = False
        '
        'lblPPT_E_5
        '
        Me.lblPPT_E_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_5.Location = New System.Drawing.Point(188, 136)
        Me.lblPPT_E_5.Name = "lblPPT_E_5"
        Me.lblPPT_E_5.Size = New System.Drawing.Size(88, 18)
        Me.lblPPT_E_5.TabIndex = 399
        Me.lblPPT_E_5.Text = "000,00.000"
        Me.lblPPT_E_5.Visible = False
        '
        'lblPPT_RNG_2
        '
        Me.lblPPT_RNG_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_RNG_2.Location = New System.Drawing.Point(363, 49)
        Me.lblPPT_RNG_2.Name = "lblPPT_RNG_2"
        Me.lblPPT_RNG_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPPT_RNG_2.Size = New System.Drawing.Size(69, 18)
        Me.lblPPT_RNG_2.TabIndex = 435
        Me.lblPPT_RNG_2.Text = "151.0nm"
        Me.lblPPT_RNG_2.Visible = False
        '
        'lblPPT_E_4
        '
        Me.lblPPT_E_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT_E_4.Location = New System.Drawing.Point(188, 107)
        Me.lblPPT_E_4.Name = "lblPPT_E_4"
    End Sub

End Class
