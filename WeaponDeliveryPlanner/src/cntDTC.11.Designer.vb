Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.grpHpnControl.Controls.Add(Me.lblHpnCamp_TE)
        Me.grpHpnControl.Controls.Add(Me.btnHpnCampaign)
        Me.grpHpnControl.Controls.Add(Me.btnSaveDtcHpn)
        Me.grpHpnControl.Controls.Add(Me.btnHpnTE)
        Me.grpHpnControl.Controls.Add(Me.lblHpnCallsignName)
        Me.grpHpnControl.Controls.Add(Me.lblHpnMissionName)
        Me.grpHpnControl.Controls.Add(Me.pnlHpnCallsignGreen)
        Me.grpHpnControl.Controls.Add(Me.pnlHpnCallsignRed)
        Me.grpHpnControl.Controls.Add(Me.pnlHpnMissionGreen)
        Me.grpHpnControl.Controls.Add(Me.pnlHpnMissionRed)
        Me.grpHpnControl.Location = New System.Drawing.Point(20, 4)
        Me.grpHpnControl.Name = "grpHpnControl"
        Me.grpHpnControl.Size = New System.Drawing.Size(266, 410)
        Me.grpHpnControl.TabIndex = 467
        Me.grpHpnControl.TabStop = False
        '
        'grpBackupHpn
        '
        Me.grpBackupHpn.BackColor = System.Drawing.Color.Transparent
        Me.grpBackupHpn.Controls.Add(Me.btnLoad_Hpn)
        Me.grpBackupHpn.Controls.Add(Me.btnSave_Hpn)
        Me.grpBackupHpn.ForeColor = System.Drawing.Color.White
        Me.grpBackupHpn.Location = New System.Drawing.Point(10, 337)
        Me.grpBackupHpn.Name = "grpBackupHpn"
        Me.grpBackupHpn.Size = New System.Drawing.Size(246, 61)
        Me.grpBackupHpn.TabIndex = 487
        Me.grpBackupHpn.TabStop = False
        Me.grpBackupHpn.Text = "Backup Targets"
        '
        'btnLoad_Hpn
        '
        Me.btnLoad_Hpn.BackColor = System.Drawing.Color.Silver
        Me.btnLoad_Hpn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoad_Hpn.ForeColor = System.Drawing.Color.Black
        Me.btnLoad_Hpn.Location = New System.Drawing.Point(19, 23)
        Me.btnLoad_Hpn.Name = "btnLoad_Hpn"
        Me.btnLoad_Hpn.Size = New System.Drawing.Size(95, 30)
        Me.btnLoad_Hpn.TabIndex = 450
        Me.btnLoad_Hpn.Text = "Load"
        Me.btnLoad_Hpn.UseVisualStyleBackColor = False
        '
        'btnSave_Hpn
        '
        Me.btnSave_Hpn.BackColor = System.Drawing.Color.Silver
        Me.btnSave_Hpn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave_Hpn.ForeColor = System.Drawing.Color.Black
        Me.btnSave_Hpn.Location = New System.Drawing.Point(124, 23)
        Me.btnSave_Hpn.Name = "btnSave_Hpn"
        Me.btnSave_Hpn.Size = New System.Drawing.Size(95, 30)
        Me.btnSave_Hpn.TabIndex = 449
        Me.btnSave_Hpn.Text = "Backup"
        Me.btnSave_Hpn.UseVisualStyleBackColor = False
        '
        'btnCopyHpnCtoM
        '
        Me.btnCopyHpnCtoM.BackColor = System.Drawing.Color.Silver
        Me.btnCopyHpnCtoM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyHpnCtoM.ForeColor = System.Drawing.Color.Black
        Me.btnCopyHpnCtoM.Location = New System.Drawing.Point(11, 208)
        Me.btnCopyHpnCtoM.Name = "btnCopyHpnCtoM"
        Me.btnCopyHpnCtoM.Size = New System.Drawing.Size(245, 30)
        Me.btnCopyHpnCtoM.TabIndex = 486
        Me.btnCopyHpnCtoM.Text = "Copy Callsign.ini to Mission.ini"
        Me.btnCopyHpnCtoM.UseVisualStyleBackColor = False
        '
        'btnHpnInfo
        '
        Me.btnHpnInfo.Location = New System.Drawing.Point(230, 55)
        Me.btnHpnInfo.Name = "btnHpnInfo"
        Me.btnHpnInfo.Size = New System.Drawing.Size(26, 26)
        Me.btnHpnInfo.TabIndex = 466
        Me.btnHpnInfo.Text = "?"
        Me.btnHpnInfo.UseVisualStyleBackColor = True
        '
        'btnCopyHpnMtoC
        '
        Me.btnCopyHpnMtoC.BackColor = System.Drawing.Color.Silver
        Me.btnCopyHpnMtoC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyHpnMtoC.ForeColor = System.Drawing.Color.Black
        Me.btnCopyHpnMtoC.Location = New System.Drawing.Point(11, 172)
        Me.btnCopyHpnMtoC.Name = "btnCopyHpnMtoC"
        Me.btnCopyHpnMtoC.Size = New System.Drawing.Size(245, 30)
        Me.btnCopyHpnMtoC.TabIndex = 485
        Me.btnCopyHpnMtoC.Text = "Copy Mission.ini to Callsign.ini"
        Me.btnCopyHpnMtoC.UseVisualStyleBackColor = False
        '
        'btnClearHpn
        '
        Me.btnClearHpn.BackColor = System.Drawing.Color.Silver
        Me.btnClearHpn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearHpn.ForeColor = System.Drawing.Color.Black
        Me.btnClearHpn.Location = New System.Drawing.Point(11, 244)
        Me.btnClearHpn.Name = "btnClearHpn"
        Me.btnClearHpn.Size = New System.Drawing.Size(245, 30)
        Me.btnClearHpn.TabIndex = 484
        Me.btnClearHpn.Text = "Clear All STPTs"
        Me.btnClearHpn.UseVisualStyleBackColor = False
        '
        'lblHpnCamp_TE
        '
        Me.lblHpnCamp_TE.BackColor = System.Drawing.Color.Transparent
        Me.lblHpnCamp_TE.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblHpnCamp_TE.ForeColor = System.Drawing.Color.White
        Me.lblHpnCamp_TE.Location = New System.Drawing.Point(11, 12)
        Me.lblHpnCamp_TE.Name = "lblHpnCamp_TE"
        Me.lblHpnCamp_TE.Size = New System.Drawing.Size(250, 32)
        Me.lblHpnCamp_TE.TabIndex = 446
        Me.lblHpnCamp_TE.Text = "Campaign coordinates"
        Me.lblHpnCamp_TE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHpnCampaign
        '
        Me.btnHpnCampaign.BackColor = System.Drawing.Color.Silver
        Me.btnHpnCampaign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnCampaign.ForeColor = System.Drawing.Color.Black
        Me.btnHpnCampaign.Location = New System.Drawing.Point(11, 53)
        Me.btnHpnCampaign.Name = "btnHpnCampaign"
        Me.btnHpnCampaign.Size = New System.Drawing.Size(95, 30)
        Me.btnHpnCampaign.TabIndex = 444
        Me.btnHpnCampaign.Text = "Callsign"
        Me.btnHpnCampaign.UseVisualStyleBackColor = False
        '
        'btnSaveDtcHpn
        '
        Me.btnSaveDtcHpn.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcHpn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcHpn.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDtcHpn.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcHpn.Location = New System.Drawing.Point(11, 280)
        Me.btnSaveDtcHpn.Name = "btnSaveDtcHpn"
        Me.btnSaveDtcHpn.Size = New System.Drawing.Size(245, 50)
        Me.btnSaveDtcHpn.TabIndex = 455
        Me.btnSaveDtcHpn.Text = "Save DTC"
        Me.btnSaveDtcHpn.UseVisualStyleBackColor = False
        '
        'btnHpnTE
        '
        Me.btnHpnTE.BackColor = System.Drawing.Color.Silver
        Me.btnHpnTE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnTE.ForeColor = System.Drawing.Color.Black
        Me.btnHpnTE.Location = New System.Drawing.Point(11, 117)
        Me.btnHpnTE.Name = "btnHpnTE"
        Me.btnHpnTE.Size = New System.Drawing.Size(95, 30)
        Me.btnHpnTE.TabIndex = 445
        Me.btnHpnTE.Text = "Mission"
        Me.btnHpnTE.UseVisualStyleBackColor = False
        '
        'lblHpnCallsignName
        '
        Me.lblHpnCallsignName.BackColor = System.Drawing.Color.Transparent
        Me.lblHpnCallsignName.ForeColor = System.Drawing.Color.White
        Me.lblHpnCallsignName.Location = New System.Drawing.Point(11, 86)
        Me.lblHpnCallsignName.Name = "lblHpnCallsignName"
        Me.lblHpnCallsignName.Size = New System.Drawing.Size(200, 19)
        Me.lblHpnCallsignName.TabIndex = 447
        Me.lblHpnCallsignName.Text = "No Callsign file loaded"
        '
        'lblHpnMissionName
        '
        Me.lblHpnMissionName.BackColor = System.Drawing.Color.Transparent
        Me.lblHpnMissionName.ForeColor = System.Drawing.Color.White
        Me.lblHpnMissionName.Location = New System.Drawing.Point(11, 150)
        Me.lblHpnMissionName.Name = "lblHpnMissionName"
        Me.lblHpnMissionName.Size = New System.Drawing.Size(200, 19)
        Me.lblHpnMissionName.TabIndex = 448
        Me.lblHpnMissionName.Text = "No Mission file loaded"
        '
        'pnlHpnCallsignGreen
        '
        Me.pnlHpnCallsignGreen.BackgroundImage = CType(resources.GetObject("pnlHpnCallsignGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlHpnCallsignGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHpnCallsignGreen.Location = New System.Drawing.Point(112, 60)
        Me.pnlHpnCallsignGreen.Name = "pnlHpnCallsignGreen"
        Me.pnlHpnCallsignGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlHpnCallsignGreen.TabIndex = 462
        '
        'pnlHpnCallsignRed
        '
        Me.pnlHpnCallsignRed.BackgroundImage = CType(resources.GetObject("pnlHpnCallsignRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlHpnCallsignRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHpnCallsignRed.Location = New System.Drawing.Point(112, 60)
        Me.pnlHpnCallsignRed.Name = "pnlHpnCallsignRed"
        Me.pnlHpnCallsignRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlHpnCallsignRed.TabIndex = 461
        '
        'pnlHpnMissionGreen
        '
        Me.pnlHpnMissionGreen.BackgroundImage = CType(resources.GetObject("pnlHpnMissionGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlHpnMissionGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHpnMissionGreen.Location = New System.Drawing.Point(112, 124)
        Me.pnlHpnMissionGreen.Name = "pnlHpnMissionGreen"
        Me.pnlHpnMissionGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlHpnMissionGreen.TabIndex = 464
        '
        'pnlHpnMissionRed
        '
        Me.pnlHpnMissionRed.BackgroundImage = CType(resources.GetObject("pnlHpnMissionRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlHpnMissionRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHpnMissionRed.Location = New System.Drawing.Point(112, 124)
        Me.pnlHpnMissionRed.Name = "pnlHpnMissionRed"
        Me.pnlHpnMissionRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlHpnMissionRed.TabIndex = 462
        '
        'grpHpnStpt
        '
        Me.grpHpnStpt.BackColor = System.Drawing.Color.Transparent
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction10)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction9)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction8)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction7)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction6)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction5)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction4)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction3)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction2)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnAction1)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_10)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_9)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_8)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_7)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_6)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_5)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_4)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_3)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_2)
        Me.grpHpnStpt.Controls.Add(Me.btnHpnChange_1)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_10)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_9)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_8)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_7)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_6)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_5)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_4)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_3)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_2)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnElvName_1)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_10)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_9)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_8)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_7)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_6)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_5)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_4)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_3)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_2)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_E_1)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_10)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_9)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_8)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_7)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_6)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_5)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_4)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_3)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_2)
        Me.grpHpnStpt.Controls.Add(Me.lblHe_1)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_10)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_9)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_8)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_7)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_6)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_5)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_4)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_3)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_2)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_N_1)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_10)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_9)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_8)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_7)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_6)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_5)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_4)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_3)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_2)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_Elv_1)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_10)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_9)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_8)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_7)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_6)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_5)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_4)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_3)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_2)
        Me.grpHpnStpt.Controls.Add(Me.lblHpn_1)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_1)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_10)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_9)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_8)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_7)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_6)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_5)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_4)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_3)
        Me.grpHpnStpt.Controls.Add(Me.lblHpnTarget_2)
        Me.grpHpnStpt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHpnStpt.ForeColor = System.Drawing.Color.White
        Me.grpHpnStpt.Location = New System.Drawing.Point(298, 4)
        Me.grpHpnStpt.Name = "grpHpnStpt"
        Me.grpHpnStpt.Size = New System.Drawing.Size(915, 410)
        Me.grpHpnStpt.TabIndex = 466
        Me.grpHpnStpt.TabStop = False
        '
        'lblHpnAction10
        '
        Me.lblHpnAction10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction10.Location = New System.Drawing.Point(401, 237)
        Me.lblHpnAction10.Name = "lblHpnAction10"
        Me.lblHpnAction10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction10.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction10.TabIndex = 452
        Me.lblHpnAction10.Text = "8888888888888"
        Me.lblHpnAction10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction10.Visible = False
        '
        'lblHpnAction9
        '
        Me.lblHpnAction9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction9.Location = New System.Drawing.Point(401, 213)
        Me.lblHpnAction9.Name = "lblHpnAction9"
        Me.lblHpnAction9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction9.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction9.TabIndex = 451
        Me.lblHpnAction9.Text = "8888888888888"
        Me.lblHpnAction9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction9.Visible = False
        '
        'lblHpnAction8
        '
        Me.lblHpnAction8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction8.Location = New System.Drawing.Point(401, 189)
        Me.lblHpnAction8.Name = "lblHpnAction8"
        Me.lblHpnAction8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction8.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction8.TabIndex = 450
        Me.lblHpnAction8.Text = "8888888888888"
        Me.lblHpnAction8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction8.Visible = False
        '
        'lblHpnAction7
        '
        Me.lblHpnAction7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction7.Location = New System.Drawing.Point(401, 165)
        Me.lblHpnAction7.Name = "lblHpnAction7"
        Me.lblHpnAction7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction7.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction7.TabIndex = 449
        Me.lblHpnAction7.Text = "8888888888888"
        Me.lblHpnAction7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction7.Visible = False
        '
        'lblHpnAction6
        '
        Me.lblHpnAction6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction6.Location = New System.Drawing.Point(401, 141)
        Me.lblHpnAction6.Name = "lblHpnAction6"
        Me.lblHpnAction6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction6.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction6.TabIndex = 448
        Me.lblHpnAction6.Text = "8888888888888"
        Me.lblHpnAction6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction6.Visible = False
        '
        'lblHpnAction5
        '
        Me.lblHpnAction5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction5.Location = New System.Drawing.Point(401, 117)
        Me.lblHpnAction5.Name = "lblHpnAction5"
        Me.lblHpnAction5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction5.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction5.TabIndex = 447
        Me.lblHpnAction5.Text = "8888888888888"
        Me.lblHpnAction5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction5.Visible = False
        '
        'lblHpnAction4
        '
        Me.lblHpnAction4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction4.Location = New System.Drawing.Point(401, 94)
        Me.lblHpnAction4.Name = "lblHpnAction4"
        Me.lblHpnAction4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction4.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction4.TabIndex = 446
        Me.lblHpnAction4.Text = "8888888888888"
        Me.lblHpnAction4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction4.Visible = False
        '
        'lblHpnAction3
        '
        Me.lblHpnAction3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction3.Location = New System.Drawing.Point(401, 70)
        Me.lblHpnAction3.Name = "lblHpnAction3"
        Me.lblHpnAction3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction3.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction3.TabIndex = 445
        Me.lblHpnAction3.Text = "8888888888888"
        Me.lblHpnAction3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction3.Visible = False
        '
        'lblHpnAction2
        '
        Me.lblHpnAction2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction2.Location = New System.Drawing.Point(401, 45)
        Me.lblHpnAction2.Name = "lblHpnAction2"
        Me.lblHpnAction2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction2.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction2.TabIndex = 444
        Me.lblHpnAction2.Text = "8888888888888"
        Me.lblHpnAction2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction2.Visible = False
        '
        'lblHpnAction1
        '
        Me.lblHpnAction1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnAction1.Location = New System.Drawing.Point(401, 21)
        Me.lblHpnAction1.Name = "lblHpnAction1"
        Me.lblHpnAction1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnAction1.Size = New System.Drawing.Size(130, 20)
        Me.lblHpnAction1.TabIndex = 443
        Me.lblHpnAction1.Text = "8888888888888"
        Me.lblHpnAction1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHpnAction1.Visible = False
        '
        'btnHpnChange_10
        '
        Me.btnHpnChange_10.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_10.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_10.Location = New System.Drawing.Point(5, 233)
        Me.btnHpnChange_10.Name = "btnHpnChange_10"
        Me.btnHpnChange_10.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_10.TabIndex = 308
        Me.btnHpnChange_10.Text = "Change 99"
        Me.btnHpnChange_10.UseVisualStyleBackColor = False
        '
        'btnHpnChange_9
        '
        Me.btnHpnChange_9.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_9.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_9.Location = New System.Drawing.Point(5, 209)
        Me.btnHpnChange_9.Name = "btnHpnChange_9"
        Me.btnHpnChange_9.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_9.TabIndex = 307
        Me.btnHpnChange_9.Text = "Change 98"
        Me.btnHpnChange_9.UseVisualStyleBackColor = False
        '
        'btnHpnChange_8
        '
        Me.btnHpnChange_8.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_8.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_8.Location = New System.Drawing.Point(5, 185)
        Me.btnHpnChange_8.Name = "btnHpnChange_8"
        Me.btnHpnChange_8.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_8.TabIndex = 306
        Me.btnHpnChange_8.Text = "Change 97"
        Me.btnHpnChange_8.UseVisualStyleBackColor = False
        '
        'btnHpnChange_7
        '
        Me.btnHpnChange_7.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_7.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_7.Location = New System.Drawing.Point(5, 161)
        Me.btnHpnChange_7.Name = "btnHpnChange_7"
        Me.btnHpnChange_7.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_7.TabIndex = 305
        Me.btnHpnChange_7.Text = "Change 96"
        Me.btnHpnChange_7.UseVisualStyleBackColor = False
        '
        'btnHpnChange_6
        '
        Me.btnHpnChange_6.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_6.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_6.Location = New System.Drawing.Point(5, 137)
        Me.btnHpnChange_6.Name = "btnHpnChange_6"
        Me.btnHpnChange_6.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_6.TabIndex = 304
        Me.btnHpnChange_6.Text = "Change 95"
        Me.btnHpnChange_6.UseVisualStyleBackColor = False
        '
        'btnHpnChange_5
        '
        Me.btnHpnChange_5.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_5.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_5.Location = New System.Drawing.Point(5, 113)
        Me.btnHpnChange_5.Name = "btnHpnChange_5"
        Me.btnHpnChange_5.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_5.TabIndex = 303
        Me.btnHpnChange_5.Text = "Change 94"
        Me.btnHpnChange_5.UseVisualStyleBackColor = False
        '
        'btnHpnChange_4
        '
        Me.btnHpnChange_4.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_4.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_4.Location = New System.Drawing.Point(5, 89)
        Me.btnHpnChange_4.Name = "btnHpnChange_4"
        Me.btnHpnChange_4.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_4.TabIndex = 302
        Me.btnHpnChange_4.Text = "Change 93"
        Me.btnHpnChange_4.UseVisualStyleBackColor = False
        '
        'btnHpnChange_3
        '
        Me.btnHpnChange_3.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_3.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_3.Location = New System.Drawing.Point(5, 65)
        Me.btnHpnChange_3.Name = "btnHpnChange_3"
        Me.btnHpnChange_3.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_3.TabIndex = 301
        Me.btnHpnChange_3.Text = "Change 92"
        Me.btnHpnChange_3.UseVisualStyleBackColor = False
        '
        'btnHpnChange_2
        '
        Me.btnHpnChange_2.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_2.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_2.Location = New System.Drawing.Point(5, 41)
        Me.btnHpnChange_2.Name = "btnHpnChange_2"
        Me.btnHpnChange_2.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_2.TabIndex = 300
        Me.btnHpnChange_2.Text = "Change 91"
        Me.btnHpnChange_2.UseVisualStyleBackColor = False
        '
        'btnHpnChange_1
        '
        Me.btnHpnChange_1.BackColor = System.Drawing.Color.Silver
        Me.btnHpnChange_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHpnChange_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHpnChange_1.ForeColor = System.Drawing.Color.Black
        Me.btnHpnChange_1.Location = New System.Drawing.Point(5, 17)
        Me.btnHpnChange_1.Name = "btnHpnChange_1"
        Me.btnHpnChange_1.Size = New System.Drawing.Size(80, 26)
        Me.btnHpnChange_1.TabIndex = 299
        Me.btnHpnChange_1.Text = "Change 90"
        Me.btnHpnChange_1.UseVisualStyleBackColor = False
        '
        'lblHpnElvName_10
        '
        Me.lblHpnElvName_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_10.Location = New System.Drawing.Point(309, 237)
        Me.lblHpnElvName_10.Name = "lblHpnElvName_10"
        Me.lblHpnElvName_10.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_10.TabIndex = 428
        Me.lblHpnElvName_10.Text = "Elv"
        '
        'lblHpnElvName_9
        '
        Me.lblHpnElvName_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_9.Location = New System.Drawing.Point(309, 213)
        Me.lblHpnElvName_9.Name = "lblHpnElvName_9"
        Me.lblHpnElvName_9.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_9.TabIndex = 427
        Me.lblHpnElvName_9.Text = "Elv"
        '
        'lblHpnElvName_8
        '
        Me.lblHpnElvName_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_8.Location = New System.Drawing.Point(309, 189)
        Me.lblHpnElvName_8.Name = "lblHpnElvName_8"
        Me.lblHpnElvName_8.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_8.TabIndex = 426
        Me.lblHpnElvName_8.Text = "Elv"
        '
        'lblHpnElvName_7
        '
        Me.lblHpnElvName_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_7.Location = New System.Drawing.Point(309, 165)
        Me.lblHpnElvName_7.Name = "lblHpnElvName_7"
        Me.lblHpnElvName_7.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_7.TabIndex = 425
        Me.lblHpnElvName_7.Text = "Elv"
        '
        'lblHpnElvName_6
        '
        Me.lblHpnElvName_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_6.Location = New System.Drawing.Point(309, 141)
        Me.lblHpnElvName_6.Name = "lblHpnElvName_6"
        Me.lblHpnElvName_6.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_6.TabIndex = 424
        Me.lblHpnElvName_6.Text = "Elv"
        '
        'lblHpnElvName_5
        '
        Me.lblHpnElvName_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_5.Location = New System.Drawing.Point(309, 117)
        Me.lblHpnElvName_5.Name = "lblHpnElvName_5"
        Me.lblHpnElvName_5.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_5.TabIndex = 423
        Me.lblHpnElvName_5.Text = "Elv"
        '
        'lblHpnElvName_4
        '
        Me.lblHpnElvName_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_4.Location = New System.Drawing.Point(309, 94)
        Me.lblHpnElvName_4.Name = "lblHpnElvName_4"
        Me.lblHpnElvName_4.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_4.TabIndex = 422
        Me.lblHpnElvName_4.Text = "Elv"
        '
        'lblHpnElvName_3
        '
        Me.lblHpnElvName_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_3.Location = New System.Drawing.Point(309, 70)
        Me.lblHpnElvName_3.Name = "lblHpnElvName_3"
        Me.lblHpnElvName_3.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_3.TabIndex = 421
        Me.lblHpnElvName_3.Text = "Elv"
        '
        'lblHpnElvName_2
        '
        Me.lblHpnElvName_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_2.Location = New System.Drawing.Point(309, 45)
        Me.lblHpnElvName_2.Name = "lblHpnElvName_2"
        Me.lblHpnElvName_2.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_2.TabIndex = 420
        Me.lblHpnElvName_2.Text = "Elv"
        '
        'lblHpnElvName_1
        '
        Me.lblHpnElvName_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnElvName_1.Location = New System.Drawing.Point(309, 21)
        Me.lblHpnElvName_1.Name = "lblHpnElvName_1"
        Me.lblHpnElvName_1.Size = New System.Drawing.Size(29, 20)
        Me.lblHpnElvName_1.TabIndex = 419
        Me.lblHpnElvName_1.Text = "Elv"
        '
        'lblHpn_E_10
        '
        Me.lblHpn_E_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_10.Location = New System.Drawing.Point(213, 237)
        Me.lblHpn_E_10.Name = "lblHpn_E_10"
        Me.lblHpn_E_10.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_10.TabIndex = 404
        Me.lblHpn_E_10.Text = "000,00.000"
        Me.lblHpn_E_10.Visible = False
        '
        'lblHpn_E_9
        '
        Me.lblHpn_E_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_9.Location = New System.Drawing.Point(213, 213)
        Me.lblHpn_E_9.Name = "lblHpn_E_9"
        Me.lblHpn_E_9.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_9.TabIndex = 403
        Me.lblHpn_E_9.Text = "000,00.000"
        Me.lblHpn_E_9.Visible = False
        '
        'lblHpn_E_8
        '
        Me.lblHpn_E_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_8.Location = New System.Drawing.Point(213, 189)
        Me.lblHpn_E_8.Name = "lblHpn_E_8"
        Me.lblHpn_E_8.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_8.TabIndex = 402
        Me.lblHpn_E_8.Text = "000,00.000"
        Me.lblHpn_E_8.Visible = False
        '
        'lblHpn_E_7
        '
        Me.lblHpn_E_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_7.Location = New System.Drawing.Point(213, 165)
        Me.lblHpn_E_7.Name = "lblHpn_E_7"
        Me.lblHpn_E_7.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_7.TabIndex = 401
        Me.lblHpn_E_7.Text = "000,00.000"
        Me.lblHpn_E_7.Visible = False
        '
        'lblHpn_E_6
        '
        Me.lblHpn_E_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_6.Location = New System.Drawing.Point(213, 141)
        Me.lblHpn_E_6.Name = "lblHpn_E_6"
        Me.lblHpn_E_6.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_6.TabIndex = 400
        Me.lblHpn_E_6.Text = "000,00.000"
        Me.lblHpn_E_6.Visible = False
        '
        'lblHpn_E_5
        '
        Me.lblHpn_E_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_5.Location = New System.Drawing.Point(213, 117)
        Me.lblHpn_E_5.Name = "lblHpn_E_5"
        Me.lblHpn_E_5.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_5.TabIndex = 399
        Me.lblHpn_E_5.Text = "000,00.000"
        Me.lblHpn_E_5.Visible = False
        '
        'lblHpn_E_4
        '
        Me.lblHpn_E_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_4.Location = New System.Drawing.Point(213, 94)
        Me.lblHpn_E_4.Name = "lblHpn_E_4"
        Me.lblHpn_E_4.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_4.TabIndex = 398
        Me.lblHpn_E_4.Text = "000,00.000"
        Me.lblHpn_E_4.Visible = False
        '
        'lblHpn_E_3
        '
        Me.lblHpn_E_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_3.Location = New System.Drawing.Point(213, 70)
        Me.lblHpn_E_3.Name = "lblHpn_E_3"
        Me.lblHpn_E_3.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_3.TabIndex = 397
        Me.lblHpn_E_3.Text = "000,00.000"
        Me.lblHpn_E_3.Visible = False
        '
        'lblHpn_E_2
        '
        Me.lblHpn_E_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_2.Location = New System.Drawing.Point(213, 45)
        Me.lblHpn_E_2.Name = "lblHpn_E_2"
        Me.lblHpn_E_2.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_2.TabIndex = 396
        Me.lblHpn_E_2.Text = "000,00.000"
        Me.lblHpn_E_2.Visible = False
        '
        'lblHpn_E_1
        '
        Me.lblHpn_E_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_E_1.Location = New System.Drawing.Point(213, 21)
        Me.lblHpn_E_1.Name = "lblHpn_E_1"
        Me.lblHpn_E_1.Size = New System.Drawing.Size(88, 20)
        Me.lblHpn_E_1.TabIndex = 395
        Me.lblHpn_E_1.Text = "000,00.000"
        Me.lblHpn_E_1.Visible = False
        '
        'lblHe_10
        '
        Me.lblHe_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_10.Location = New System.Drawing.Point(188, 237)
        Me.lblHe_10.Name = "lblHe_10"
        Me.lblHe_10.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_10.TabIndex = 380
        Me.lblHe_10.Text = "- E"
        '
        'lblHe_9
        '
        Me.lblHe_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_9.Location = New System.Drawing.Point(188, 213)
        Me.lblHe_9.Name = "lblHe_9"
        Me.lblHe_9.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_9.TabIndex = 379
        Me.lblHe_9.Text = "- E"
        '
        'lblHe_8
        '
        Me.lblHe_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_8.Location = New System.Drawing.Point(188, 189)
        Me.lblHe_8.Name = "lblHe_8"
        Me.lblHe_8.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_8.TabIndex = 378
        Me.lblHe_8.Text = "- E"
        '
        'lblHe_7
        '
        Me.lblHe_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_7.Location = New System.Drawing.Point(188, 165)
        Me.lblHe_7.Name = "lblHe_7"
        Me.lblHe_7.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_7.TabIndex = 377
        Me.lblHe_7.Text = "- E"
        '
        'lblHe_6
        '
        Me.lblHe_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_6.Location = New System.Drawing.Point(188, 141)
        Me.lblHe_6.Name = "lblHe_6"
        Me.lblHe_6.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_6.TabIndex = 376
        Me.lblHe_6.Text = "- E"
        '
        'lblHe_5
        '
        Me.lblHe_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_5.Location = New System.Drawing.Point(188, 117)
        Me.lblHe_5.Name = "lblHe_5"
        Me.lblHe_5.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_5.TabIndex = 375
        Me.lblHe_5.Text = "- E"
        '
        'lblHe_4
        '
        Me.lblHe_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_4.Location = New System.Drawing.Point(188, 94)
        Me.lblHe_4.Name = "lblHe_4"
        Me.lblHe_4.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_4.TabIndex = 374
        Me.lblHe_4.Text = "- E"
        '
        'lblHe_3
        '
        Me.lblHe_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_3.Location = New System.Drawing.Point(188, 70)
        Me.lblHe_3.Name = "lblHe_3"
        Me.lblHe_3.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_3.TabIndex = 373
        Me.lblHe_3.Text = "- E"
        '
        'lblHe_2
        '
        Me.lblHe_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_2.Location = New System.Drawing.Point(188, 45)
        Me.lblHe_2.Name = "lblHe_2"
        Me.lblHe_2.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_2.TabIndex = 372
        Me.lblHe_2.Text = "- E"
        '
        'lblHe_1
        '
        Me.lblHe_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHe_1.Location = New System.Drawing.Point(188, 21)
        Me.lblHe_1.Name = "lblHe_1"
        Me.lblHe_1.Size = New System.Drawing.Size(28, 20)
        Me.lblHe_1.TabIndex = 371
        Me.lblHe_1.Text = "- E"
        '
        'lblHpn_N_10
        '
        Me.lblHpn_N_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_10.Location = New System.Drawing.Point(108, 237)
        Me.lblHpn_N_10.Name = "lblHpn_N_10"
        Me.lblHpn_N_10.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_10.TabIndex = 356
        Me.lblHpn_N_10.Text = "00,00.000"
        Me.lblHpn_N_10.Visible = False
        '
        'lblHpn_N_9
        '
        Me.lblHpn_N_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_9.Location = New System.Drawing.Point(108, 213)
        Me.lblHpn_N_9.Name = "lblHpn_N_9"
        Me.lblHpn_N_9.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_9.TabIndex = 355
        Me.lblHpn_N_9.Text = "00,00.000"
        Me.lblHpn_N_9.Visible = False
        '
        'lblHpn_N_8
        '
        Me.lblHpn_N_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_8.Location = New System.Drawing.Point(108, 189)
        Me.lblHpn_N_8.Name = "lblHpn_N_8"
        Me.lblHpn_N_8.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_8.TabIndex = 354
        Me.lblHpn_N_8.Text = "00,00.000"
        Me.lblHpn_N_8.Visible = False
        '
        'lblHpn_N_7
        '
        Me.lblHpn_N_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_7.Location = New System.Drawing.Point(108, 165)
        Me.lblHpn_N_7.Name = "lblHpn_N_7"
        Me.lblHpn_N_7.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_7.TabIndex = 353
        Me.lblHpn_N_7.Text = "00,00.000"
        Me.lblHpn_N_7.Visible = False
        '
        'lblHpn_N_6
        '
        Me.lblHpn_N_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_6.Location = New System.Drawing.Point(108, 141)
        Me.lblHpn_N_6.Name = "lblHpn_N_6"
        Me.lblHpn_N_6.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_6.TabIndex = 352
        Me.lblHpn_N_6.Text = "00,00.000"
        Me.lblHpn_N_6.Visible = False
        '
        'lblHpn_N_5
        '
        Me.lblHpn_N_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_5.Location = New System.Drawing.Point(108, 117)
        Me.lblHpn_N_5.Name = "lblHpn_N_5"
        Me.lblHpn_N_5.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_5.TabIndex = 351
        Me.lblHpn_N_5.Text = "00,00.000"
        Me.lblHpn_N_5.Visible = False
        '
        'lblHpn_N_4
        '
        Me.lblHpn_N_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_4.Location = New System.Drawing.Point(108, 94)
        Me.lblHpn_N_4.Name = "lblHpn_N_4"
        Me.lblHpn_N_4.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_4.TabIndex = 350
        Me.lblHpn_N_4.Text = "00,00.000"
        Me.lblHpn_N_4.Visible = False
        '
        'lblHpn_N_3
        '
        Me.lblHpn_N_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_3.Location = New System.Drawing.Point(108, 70)
        Me.lblHpn_N_3.Name = "lblHpn_N_3"
        Me.lblHpn_N_3.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_3.TabIndex = 349
        Me.lblHpn_N_3.Text = "00,00.000"
        Me.lblHpn_N_3.Visible = False
        '
        'lblHpn_N_2
        '
        Me.lblHpn_N_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_2.Location = New System.Drawing.Point(108, 45)
        Me.lblHpn_N_2.Name = "lblHpn_N_2"
        Me.lblHpn_N_2.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_2.TabIndex = 348
        Me.lblHpn_N_2.Text = "00,00.000"
        Me.lblHpn_N_2.Visible = False
        '
        'lblHpn_N_1
        '
        Me.lblHpn_N_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_N_1.Location = New System.Drawing.Point(108, 21)
        Me.lblHpn_N_1.Name = "lblHpn_N_1"
        Me.lblHpn_N_1.Size = New System.Drawing.Size(80, 20)
        Me.lblHpn_N_1.TabIndex = 347
        Me.lblHpn_N_1.Text = "00,00.000"
        Me.lblHpn_N_1.Visible = False
        '
        'lblHpn_Elv_10
        '
        Me.lblHpn_Elv_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_10.Location = New System.Drawing.Point(336, 237)
        Me.lblHpn_Elv_10.Name = "lblHpn_Elv_10"
        Me.lblHpn_Elv_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_10.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_10.TabIndex = 333
        Me.lblHpn_Elv_10.Text = "00.000"
        Me.lblHpn_Elv_10.Visible = False
        '
        'lblHpn_Elv_9
        '
        Me.lblHpn_Elv_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_9.Location = New System.Drawing.Point(336, 213)
        Me.lblHpn_Elv_9.Name = "lblHpn_Elv_9"
        Me.lblHpn_Elv_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_9.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_9.TabIndex = 332
        Me.lblHpn_Elv_9.Text = "00.000"
        Me.lblHpn_Elv_9.Visible = False
        '
        'lblHpn_Elv_8
        '
        Me.lblHpn_Elv_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_8.Location = New System.Drawing.Point(336, 189)
        Me.lblHpn_Elv_8.Name = "lblHpn_Elv_8"
        Me.lblHpn_Elv_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_8.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_8.TabIndex = 331
        Me.lblHpn_Elv_8.Text = "00.000"
        Me.lblHpn_Elv_8.Visible = False
        '
        'lblHpn_Elv_7
        '
        Me.lblHpn_Elv_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_7.Location = New System.Drawing.Point(336, 165)
        Me.lblHpn_Elv_7.Name = "lblHpn_Elv_7"
        Me.lblHpn_Elv_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_7.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_7.TabIndex = 330
        Me.lblHpn_Elv_7.Text = "00.000"
        Me.lblHpn_Elv_7.Visible = False
        '
        'lblHpn_Elv_6
        '
        Me.lblHpn_Elv_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_6.Location = New System.Drawing.Point(336, 141)
        Me.lblHpn_Elv_6.Name = "lblHpn_Elv_6"
        Me.lblHpn_Elv_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_6.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_6.TabIndex = 329
        Me.lblHpn_Elv_6.Text = "00.000"
        Me.lblHpn_Elv_6.Visible = False
        '
        'lblHpn_Elv_5
        '
        Me.lblHpn_Elv_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_5.Location = New System.Drawing.Point(336, 117)
        Me.lblHpn_Elv_5.Name = "lblHpn_Elv_5"
        Me.lblHpn_Elv_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_5.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_5.TabIndex = 328
        Me.lblHpn_Elv_5.Text = "00.000"
        Me.lblHpn_Elv_5.Visible = False
        '
        'lblHpn_Elv_4
        '
        Me.lblHpn_Elv_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_4.Location = New System.Drawing.Point(336, 94)
        Me.lblHpn_Elv_4.Name = "lblHpn_Elv_4"
        Me.lblHpn_Elv_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_4.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_4.TabIndex = 327
        Me.lblHpn_Elv_4.Text = "00.000"
        Me.lblHpn_Elv_4.Visible = False
        '
        'lblHpn_Elv_3
        '
        Me.lblHpn_Elv_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_3.Location = New System.Drawing.Point(336, 70)
        Me.lblHpn_Elv_3.Name = "lblHpn_Elv_3"
        Me.lblHpn_Elv_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_3.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_3.TabIndex = 326
        Me.lblHpn_Elv_3.Text = "00.000"
        Me.lblHpn_Elv_3.Visible = False
        '
        'lblHpn_Elv_2
        '
        Me.lblHpn_Elv_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_2.Location = New System.Drawing.Point(336, 45)
        Me.lblHpn_Elv_2.Name = "lblHpn_Elv_2"
        Me.lblHpn_Elv_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_2.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_2.TabIndex = 325
        Me.lblHpn_Elv_2.Text = "00.000"
        Me.lblHpn_Elv_2.Visible = False
        '
        'lblHpn_Elv_1
        '
        Me.lblHpn_Elv_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_Elv_1.Location = New System.Drawing.Point(336, 21)
        Me.lblHpn_Elv_1.Name = "lblHpn_Elv_1"
        Me.lblHpn_Elv_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHpn_Elv_1.Size = New System.Drawing.Size(60, 20)
        Me.lblHpn_Elv_1.TabIndex = 324
        Me.lblHpn_Elv_1.Text = "00.000"
        Me.lblHpn_Elv_1.Visible = False
        '
        'lblHpn_10
        '
        Me.lblHpn_10.AutoSize = True
        Me.lblHpn_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_10.Location = New System.Drawing.Point(21, 237)
        Me.lblHpn_10.Name = "lblHpn_10"
        Me.lblHpn_10.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_10.TabIndex = 249
        Me.lblHpn_10.Text = "STPT 99: N"
        '
        'lblHpn_9
        '
        Me.lblHpn_9.AutoSize = True
        Me.lblHpn_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_9.Location = New System.Drawing.Point(21, 213)
        Me.lblHpn_9.Name = "lblHpn_9"
        Me.lblHpn_9.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_9.TabIndex = 242
        Me.lblHpn_9.Tag = " "
        Me.lblHpn_9.Text = "STPT 98: N"
        '
        'lblHpn_8
        '
        Me.lblHpn_8.AutoSize = True
        Me.lblHpn_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_8.Location = New System.Drawing.Point(21, 189)
        Me.lblHpn_8.Name = "lblHpn_8"
        Me.lblHpn_8.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_8.TabIndex = 235
        Me.lblHpn_8.Text = "STPT 97: N"
        '
        'lblHpn_7
        '
        Me.lblHpn_7.AutoSize = True
        Me.lblHpn_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_7.Location = New System.Drawing.Point(21, 165)
        Me.lblHpn_7.Name = "lblHpn_7"
        Me.lblHpn_7.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_7.TabIndex = 228
        Me.lblHpn_7.Text = "STPT 96: N"
        '
        'lblHpn_6
        '
        Me.lblHpn_6.AutoSize = True
        Me.lblHpn_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_6.Location = New System.Drawing.Point(21, 141)
        Me.lblHpn_6.Name = "lblHpn_6"
        Me.lblHpn_6.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_6.TabIndex = 221
        Me.lblHpn_6.Text = "STPT 95: N"
        '
        'lblHpn_5
        '
        Me.lblHpn_5.AutoSize = True
        Me.lblHpn_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_5.Location = New System.Drawing.Point(21, 117)
        Me.lblHpn_5.Name = "lblHpn_5"
        Me.lblHpn_5.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_5.TabIndex = 214
        Me.lblHpn_5.Text = "STPT 94: N"
        '
        'lblHpn_4
        '
        Me.lblHpn_4.AutoSize = True
        Me.lblHpn_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_4.Location = New System.Drawing.Point(21, 94)
        Me.lblHpn_4.Name = "lblHpn_4"
        Me.lblHpn_4.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_4.TabIndex = 207
        Me.lblHpn_4.Text = "STPT 93: N"
        '
        'lblHpn_3
        '
        Me.lblHpn_3.AutoSize = True
        Me.lblHpn_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_3.Location = New System.Drawing.Point(21, 70)
        Me.lblHpn_3.Name = "lblHpn_3"
        Me.lblHpn_3.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_3.TabIndex = 200
        Me.lblHpn_3.Text = "STPT 92: N"
        '
        'lblHpn_2
        '
        Me.lblHpn_2.AutoSize = True
        Me.lblHpn_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_2.Location = New System.Drawing.Point(21, 45)
        Me.lblHpn_2.Name = "lblHpn_2"
        Me.lblHpn_2.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_2.TabIndex = 189
        Me.lblHpn_2.Text = "STPT 91: N"
        '
        'lblHpn_1
        '
        Me.lblHpn_1.AutoSize = True
        Me.lblHpn_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpn_1.Location = New System.Drawing.Point(21, 21)
        Me.lblHpn_1.Name = "lblHpn_1"
        Me.lblHpn_1.Size = New System.Drawing.Size(89, 18)
        Me.lblHpn_1.TabIndex = 178
        Me.lblHpn_1.Text = "STPT 90: N"
        '
        'lblHpnTarget_1
        '
        Me.lblHpnTarget_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_1.Location = New System.Drawing.Point(537, 21)
        Me.lblHpnTarget_1.Name = "lblHpnTarget_1"
        Me.lblHpnTarget_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_1.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_1.TabIndex = 466
        Me.lblHpnTarget_1.Text = "8888888888888"
        Me.lblHpnTarget_1.Visible = False
        '
        'lblHpnTarget_10
        '
        Me.lblHpnTarget_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
