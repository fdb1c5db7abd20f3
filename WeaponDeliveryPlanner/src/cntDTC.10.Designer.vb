Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.grpBackupOpen.Name = "grpBackupOpen"
        Me.grpBackupOpen.Size = New System.Drawing.Size(246, 61)
        Me.grpBackupOpen.TabIndex = 487
        Me.grpBackupOpen.TabStop = False
        Me.grpBackupOpen.Text = "Backup Targets"
        '
        'btnLoad_Open
        '
        Me.btnLoad_Open.BackColor = System.Drawing.Color.Silver
        Me.btnLoad_Open.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoad_Open.ForeColor = System.Drawing.Color.Black
        Me.btnLoad_Open.Location = New System.Drawing.Point(19, 23)
        Me.btnLoad_Open.Name = "btnLoad_Open"
        Me.btnLoad_Open.Size = New System.Drawing.Size(95, 30)
        Me.btnLoad_Open.TabIndex = 450
        Me.btnLoad_Open.Text = "Load"
        Me.btnLoad_Open.UseVisualStyleBackColor = False
        '
        'btnSave_Open
        '
        Me.btnSave_Open.BackColor = System.Drawing.Color.Silver
        Me.btnSave_Open.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave_Open.ForeColor = System.Drawing.Color.Black
        Me.btnSave_Open.Location = New System.Drawing.Point(124, 23)
        Me.btnSave_Open.Name = "btnSave_Open"
        Me.btnSave_Open.Size = New System.Drawing.Size(95, 30)
        Me.btnSave_Open.TabIndex = 449
        Me.btnSave_Open.Text = "Backup"
        Me.btnSave_Open.UseVisualStyleBackColor = False
        '
        'btnCopyOpenCtoM
        '
        Me.btnCopyOpenCtoM.BackColor = System.Drawing.Color.Silver
        Me.btnCopyOpenCtoM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyOpenCtoM.ForeColor = System.Drawing.Color.Black
        Me.btnCopyOpenCtoM.Location = New System.Drawing.Point(11, 208)
        Me.btnCopyOpenCtoM.Name = "btnCopyOpenCtoM"
        Me.btnCopyOpenCtoM.Size = New System.Drawing.Size(245, 30)
        Me.btnCopyOpenCtoM.TabIndex = 486
        Me.btnCopyOpenCtoM.Text = "Copy Callsign.ini to Mission.ini"
        Me.btnCopyOpenCtoM.UseVisualStyleBackColor = False
        '
        'btnOpenInfo
        '
        Me.btnOpenInfo.Location = New System.Drawing.Point(230, 55)
        Me.btnOpenInfo.Name = "btnOpenInfo"
        Me.btnOpenInfo.Size = New System.Drawing.Size(26, 26)
        Me.btnOpenInfo.TabIndex = 466
        Me.btnOpenInfo.Text = "?"
        Me.btnOpenInfo.UseVisualStyleBackColor = True
        '
        'btnCopyOpenMtoC
        '
        Me.btnCopyOpenMtoC.BackColor = System.Drawing.Color.Silver
        Me.btnCopyOpenMtoC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyOpenMtoC.ForeColor = System.Drawing.Color.Black
        Me.btnCopyOpenMtoC.Location = New System.Drawing.Point(11, 172)
        Me.btnCopyOpenMtoC.Name = "btnCopyOpenMtoC"
        Me.btnCopyOpenMtoC.Size = New System.Drawing.Size(245, 30)
        Me.btnCopyOpenMtoC.TabIndex = 485
        Me.btnCopyOpenMtoC.Text = "Copy Mission.ini to Callsign.ini"
        Me.btnCopyOpenMtoC.UseVisualStyleBackColor = False
        '
        'btnClearOpen
        '
        Me.btnClearOpen.BackColor = System.Drawing.Color.Silver
        Me.btnClearOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearOpen.ForeColor = System.Drawing.Color.Black
        Me.btnClearOpen.Location = New System.Drawing.Point(11, 244)
        Me.btnClearOpen.Name = "btnClearOpen"
        Me.btnClearOpen.Size = New System.Drawing.Size(245, 30)
        Me.btnClearOpen.TabIndex = 484
        Me.btnClearOpen.Text = "Clear All STPTs"
        Me.btnClearOpen.UseVisualStyleBackColor = False
        '
        'lblOpenCamp_TE
        '
        Me.lblOpenCamp_TE.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenCamp_TE.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblOpenCamp_TE.ForeColor = System.Drawing.Color.White
        Me.lblOpenCamp_TE.Location = New System.Drawing.Point(11, 12)
        Me.lblOpenCamp_TE.Name = "lblOpenCamp_TE"
        Me.lblOpenCamp_TE.Size = New System.Drawing.Size(250, 32)
        Me.lblOpenCamp_TE.TabIndex = 446
        Me.lblOpenCamp_TE.Text = "Campaign coordinates"
        Me.lblOpenCamp_TE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOpenCampaign
        '
        Me.btnOpenCampaign.BackColor = System.Drawing.Color.Silver
        Me.btnOpenCampaign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenCampaign.ForeColor = System.Drawing.Color.Black
        Me.btnOpenCampaign.Location = New System.Drawing.Point(11, 53)
        Me.btnOpenCampaign.Name = "btnOpenCampaign"
        Me.btnOpenCampaign.Size = New System.Drawing.Size(95, 30)
        Me.btnOpenCampaign.TabIndex = 444
        Me.btnOpenCampaign.Text = "Callsign"
        Me.btnOpenCampaign.UseVisualStyleBackColor = False
        '
        'btnSaveDtcOpen
        '
        Me.btnSaveDtcOpen.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcOpen.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDtcOpen.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcOpen.Location = New System.Drawing.Point(11, 280)
        Me.btnSaveDtcOpen.Name = "btnSaveDtcOpen"
        Me.btnSaveDtcOpen.Size = New System.Drawing.Size(245, 50)
        Me.btnSaveDtcOpen.TabIndex = 455
        Me.btnSaveDtcOpen.Text = "Save DTC"
        Me.btnSaveDtcOpen.UseVisualStyleBackColor = False
        '
        'btnOpenTE
        '
        Me.btnOpenTE.BackColor = System.Drawing.Color.Silver
        Me.btnOpenTE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenTE.ForeColor = System.Drawing.Color.Black
        Me.btnOpenTE.Location = New System.Drawing.Point(11, 117)
        Me.btnOpenTE.Name = "btnOpenTE"
        Me.btnOpenTE.Size = New System.Drawing.Size(95, 30)
        Me.btnOpenTE.TabIndex = 445
        Me.btnOpenTE.Text = "Mission"
        Me.btnOpenTE.UseVisualStyleBackColor = False
        '
        'lblOpenCallsignName
        '
        Me.lblOpenCallsignName.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenCallsignName.ForeColor = System.Drawing.Color.White
        Me.lblOpenCallsignName.Location = New System.Drawing.Point(11, 86)
        Me.lblOpenCallsignName.Name = "lblOpenCallsignName"
        Me.lblOpenCallsignName.Size = New System.Drawing.Size(200, 19)
        Me.lblOpenCallsignName.TabIndex = 447
        Me.lblOpenCallsignName.Text = "No Callsign file loaded"
        '
        'lblOpenMissionName
        '
        Me.lblOpenMissionName.BackColor = System.Drawing.Color.Transparent
        Me.lblOpenMissionName.ForeColor = System.Drawing.Color.White
        Me.lblOpenMissionName.Location = New System.Drawing.Point(11, 150)
        Me.lblOpenMissionName.Name = "lblOpenMissionName"
        Me.lblOpenMissionName.Size = New System.Drawing.Size(200, 19)
        Me.lblOpenMissionName.TabIndex = 448
        Me.lblOpenMissionName.Text = "No Mission file loaded"
        '
        'pnlOpenCallsignGreen
        '
        Me.pnlOpenCallsignGreen.BackgroundImage = CType(resources.GetObject("pnlOpenCallsignGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlOpenCallsignGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlOpenCallsignGreen.Location = New System.Drawing.Point(112, 60)
        Me.pnlOpenCallsignGreen.Name = "pnlOpenCallsignGreen"
        Me.pnlOpenCallsignGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlOpenCallsignGreen.TabIndex = 462
        '
        'pnlOpenCallsignRed
        '
        Me.pnlOpenCallsignRed.BackgroundImage = CType(resources.GetObject("pnlOpenCallsignRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlOpenCallsignRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlOpenCallsignRed.Location = New System.Drawing.Point(112, 60)
        Me.pnlOpenCallsignRed.Name = "pnlOpenCallsignRed"
        Me.pnlOpenCallsignRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlOpenCallsignRed.TabIndex = 461
        '
        'pnlOpenMissionGreen
        '
        Me.pnlOpenMissionGreen.BackgroundImage = CType(resources.GetObject("pnlOpenMissionGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlOpenMissionGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlOpenMissionGreen.Location = New System.Drawing.Point(112, 124)
        Me.pnlOpenMissionGreen.Name = "pnlOpenMissionGreen"
        Me.pnlOpenMissionGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlOpenMissionGreen.TabIndex = 464
        '
        'pnlOpenMissionRed
        '
        Me.pnlOpenMissionRed.BackgroundImage = CType(resources.GetObject("pnlOpenMissionRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlOpenMissionRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlOpenMissionRed.Location = New System.Drawing.Point(112, 124)
        Me.pnlOpenMissionRed.Name = "pnlOpenMissionRed"
        Me.pnlOpenMissionRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlOpenMissionRed.TabIndex = 462
        '
        'grpOpenStpt
        '
        Me.grpOpenStpt.BackColor = System.Drawing.Color.Transparent
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction9)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction8)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction7)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction6)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction5)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction4)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction3)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction2)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenAction1)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_9)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_8)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_7)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_6)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_5)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_4)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_3)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_2)
        Me.grpOpenStpt.Controls.Add(Me.btnOpenChange_1)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_9)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_8)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_7)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_6)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_5)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_4)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_3)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_2)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenElvName_1)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_9)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_8)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_7)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_6)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_5)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_4)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_3)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_2)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_E_1)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_9)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_8)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_7)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_6)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_5)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_4)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_3)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_2)
        Me.grpOpenStpt.Controls.Add(Me.lblOe_1)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_9)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_8)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_7)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_6)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_5)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_4)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_3)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_2)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_N_1)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_9)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_8)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_7)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_6)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_5)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_4)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_3)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_2)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_Elv_1)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_9)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_8)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_7)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_6)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_5)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_4)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_3)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_2)
        Me.grpOpenStpt.Controls.Add(Me.lblOpen_1)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_1)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_9)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_8)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_7)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_6)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_5)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_4)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_3)
        Me.grpOpenStpt.Controls.Add(Me.lblOpenTarget_2)
        Me.grpOpenStpt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOpenStpt.ForeColor = System.Drawing.Color.White
        Me.grpOpenStpt.Location = New System.Drawing.Point(298, 4)
        Me.grpOpenStpt.Name = "grpOpenStpt"
        Me.grpOpenStpt.Size = New System.Drawing.Size(915, 410)
        Me.grpOpenStpt.TabIndex = 468
        Me.grpOpenStpt.TabStop = False
        '
        'lblOpenAction9
        '
        Me.lblOpenAction9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction9.Location = New System.Drawing.Point(401, 213)
        Me.lblOpenAction9.Name = "lblOpenAction9"
        Me.lblOpenAction9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction9.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction9.TabIndex = 451
        Me.lblOpenAction9.Text = "8888888888888"
        Me.lblOpenAction9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction9.Visible = False
        '
        'lblOpenAction8
        '
        Me.lblOpenAction8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction8.Location = New System.Drawing.Point(401, 189)
        Me.lblOpenAction8.Name = "lblOpenAction8"
        Me.lblOpenAction8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction8.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction8.TabIndex = 450
        Me.lblOpenAction8.Text = "8888888888888"
        Me.lblOpenAction8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction8.Visible = False
        '
        'lblOpenAction7
        '
        Me.lblOpenAction7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction7.Location = New System.Drawing.Point(401, 165)
        Me.lblOpenAction7.Name = "lblOpenAction7"
        Me.lblOpenAction7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction7.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction7.TabIndex = 449
        Me.lblOpenAction7.Text = "8888888888888"
        Me.lblOpenAction7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction7.Visible = False
        '
        'lblOpenAction6
        '
        Me.lblOpenAction6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction6.Location = New System.Drawing.Point(401, 141)
        Me.lblOpenAction6.Name = "lblOpenAction6"
        Me.lblOpenAction6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction6.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction6.TabIndex = 448
        Me.lblOpenAction6.Text = "8888888888888"
        Me.lblOpenAction6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction6.Visible = False
        '
        'lblOpenAction5
        '
        Me.lblOpenAction5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction5.Location = New System.Drawing.Point(401, 117)
        Me.lblOpenAction5.Name = "lblOpenAction5"
        Me.lblOpenAction5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction5.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction5.TabIndex = 447
        Me.lblOpenAction5.Text = "8888888888888"
        Me.lblOpenAction5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction5.Visible = False
        '
        'lblOpenAction4
        '
        Me.lblOpenAction4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction4.Location = New System.Drawing.Point(401, 94)
        Me.lblOpenAction4.Name = "lblOpenAction4"
        Me.lblOpenAction4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction4.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction4.TabIndex = 446
        Me.lblOpenAction4.Text = "8888888888888"
        Me.lblOpenAction4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction4.Visible = False
        '
        'lblOpenAction3
        '
        Me.lblOpenAction3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction3.Location = New System.Drawing.Point(401, 70)
        Me.lblOpenAction3.Name = "lblOpenAction3"
        Me.lblOpenAction3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction3.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction3.TabIndex = 445
        Me.lblOpenAction3.Text = "8888888888888"
        Me.lblOpenAction3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction3.Visible = False
        '
        'lblOpenAction2
        '
        Me.lblOpenAction2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction2.Location = New System.Drawing.Point(401, 45)
        Me.lblOpenAction2.Name = "lblOpenAction2"
        Me.lblOpenAction2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction2.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction2.TabIndex = 444
        Me.lblOpenAction2.Text = "8888888888888"
        Me.lblOpenAction2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction2.Visible = False
        '
        'lblOpenAction1
        '
        Me.lblOpenAction1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenAction1.Location = New System.Drawing.Point(401, 21)
        Me.lblOpenAction1.Name = "lblOpenAction1"
        Me.lblOpenAction1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenAction1.Size = New System.Drawing.Size(130, 20)
        Me.lblOpenAction1.TabIndex = 443
        Me.lblOpenAction1.Text = "8888888888888"
        Me.lblOpenAction1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOpenAction1.Visible = False
        '
        'btnOpenChange_9
        '
        Me.btnOpenChange_9.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_9.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_9.Location = New System.Drawing.Point(5, 208)
        Me.btnOpenChange_9.Name = "btnOpenChange_9"
        Me.btnOpenChange_9.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_9.TabIndex = 307
        Me.btnOpenChange_9.Text = "Change 89"
        Me.btnOpenChange_9.UseVisualStyleBackColor = False
        '
        'btnOpenChange_8
        '
        Me.btnOpenChange_8.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_8.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_8.Location = New System.Drawing.Point(5, 184)
        Me.btnOpenChange_8.Name = "btnOpenChange_8"
        Me.btnOpenChange_8.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_8.TabIndex = 306
        Me.btnOpenChange_8.Text = "Change 88"
        Me.btnOpenChange_8.UseVisualStyleBackColor = False
        '
        'btnOpenChange_7
        '
        Me.btnOpenChange_7.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_7.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_7.Location = New System.Drawing.Point(5, 160)
        Me.btnOpenChange_7.Name = "btnOpenChange_7"
        Me.btnOpenChange_7.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_7.TabIndex = 305
        Me.btnOpenChange_7.Text = "Change 87"
        Me.btnOpenChange_7.UseVisualStyleBackColor = False
        '
        'btnOpenChange_6
        '
        Me.btnOpenChange_6.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_6.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_6.Location = New System.Drawing.Point(5, 136)
        Me.btnOpenChange_6.Name = "btnOpenChange_6"
        Me.btnOpenChange_6.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_6.TabIndex = 304
        Me.btnOpenChange_6.Text = "Change 86"
        Me.btnOpenChange_6.UseVisualStyleBackColor = False
        '
        'btnOpenChange_5
        '
        Me.btnOpenChange_5.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_5.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_5.Location = New System.Drawing.Point(5, 112)
        Me.btnOpenChange_5.Name = "btnOpenChange_5"
        Me.btnOpenChange_5.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_5.TabIndex = 303
        Me.btnOpenChange_5.Text = "Change 85"
        Me.btnOpenChange_5.UseVisualStyleBackColor = False
        '
        'btnOpenChange_4
        '
        Me.btnOpenChange_4.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_4.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_4.Location = New System.Drawing.Point(5, 88)
        Me.btnOpenChange_4.Name = "btnOpenChange_4"
        Me.btnOpenChange_4.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_4.TabIndex = 302
        Me.btnOpenChange_4.Text = "Change 84"
        Me.btnOpenChange_4.UseVisualStyleBackColor = False
        '
        'btnOpenChange_3
        '
        Me.btnOpenChange_3.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_3.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_3.Location = New System.Drawing.Point(5, 64)
        Me.btnOpenChange_3.Name = "btnOpenChange_3"
        Me.btnOpenChange_3.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_3.TabIndex = 301
        Me.btnOpenChange_3.Text = "Change 83"
        Me.btnOpenChange_3.UseVisualStyleBackColor = False
        '
        'btnOpenChange_2
        '
        Me.btnOpenChange_2.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_2.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_2.Location = New System.Drawing.Point(5, 40)
        Me.btnOpenChange_2.Name = "btnOpenChange_2"
        Me.btnOpenChange_2.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_2.TabIndex = 300
        Me.btnOpenChange_2.Text = "Change 82"
        Me.btnOpenChange_2.UseVisualStyleBackColor = False
        '
        'btnOpenChange_1
        '
        Me.btnOpenChange_1.BackColor = System.Drawing.Color.Silver
        Me.btnOpenChange_1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenChange_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenChange_1.ForeColor = System.Drawing.Color.Black
        Me.btnOpenChange_1.Location = New System.Drawing.Point(5, 16)
        Me.btnOpenChange_1.Name = "btnOpenChange_1"
        Me.btnOpenChange_1.Size = New System.Drawing.Size(80, 26)
        Me.btnOpenChange_1.TabIndex = 299
        Me.btnOpenChange_1.Text = "Change 81"
        Me.btnOpenChange_1.UseVisualStyleBackColor = False
        '
        'lblOpenElvName_9
        '
        Me.lblOpenElvName_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_9.Location = New System.Drawing.Point(308, 213)
        Me.lblOpenElvName_9.Name = "lblOpenElvName_9"
        Me.lblOpenElvName_9.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_9.TabIndex = 427
        Me.lblOpenElvName_9.Text = "Elv"
        '
        'lblOpenElvName_8
        '
        Me.lblOpenElvName_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_8.Location = New System.Drawing.Point(308, 189)
        Me.lblOpenElvName_8.Name = "lblOpenElvName_8"
        Me.lblOpenElvName_8.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_8.TabIndex = 426
        Me.lblOpenElvName_8.Text = "Elv"
        '
        'lblOpenElvName_7
        '
        Me.lblOpenElvName_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_7.Location = New System.Drawing.Point(308, 165)
        Me.lblOpenElvName_7.Name = "lblOpenElvName_7"
        Me.lblOpenElvName_7.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_7.TabIndex = 425
        Me.lblOpenElvName_7.Text = "Elv"
        '
        'lblOpenElvName_6
        '
        Me.lblOpenElvName_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_6.Location = New System.Drawing.Point(308, 141)
        Me.lblOpenElvName_6.Name = "lblOpenElvName_6"
        Me.lblOpenElvName_6.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_6.TabIndex = 424
        Me.lblOpenElvName_6.Text = "Elv"
        '
        'lblOpenElvName_5
        '
        Me.lblOpenElvName_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_5.Location = New System.Drawing.Point(308, 117)
        Me.lblOpenElvName_5.Name = "lblOpenElvName_5"
        Me.lblOpenElvName_5.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_5.TabIndex = 423
        Me.lblOpenElvName_5.Text = "Elv"
        '
        'lblOpenElvName_4
        '
        Me.lblOpenElvName_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_4.Location = New System.Drawing.Point(308, 94)
        Me.lblOpenElvName_4.Name = "lblOpenElvName_4"
        Me.lblOpenElvName_4.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_4.TabIndex = 422
        Me.lblOpenElvName_4.Text = "Elv"
        '
        'lblOpenElvName_3
        '
        Me.lblOpenElvName_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_3.Location = New System.Drawing.Point(308, 70)
        Me.lblOpenElvName_3.Name = "lblOpenElvName_3"
        Me.lblOpenElvName_3.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_3.TabIndex = 421
        Me.lblOpenElvName_3.Text = "Elv"
        '
        'lblOpenElvName_2
        '
        Me.lblOpenElvName_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_2.Location = New System.Drawing.Point(308, 45)
        Me.lblOpenElvName_2.Name = "lblOpenElvName_2"
        Me.lblOpenElvName_2.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_2.TabIndex = 420
        Me.lblOpenElvName_2.Text = "Elv"
        '
        'lblOpenElvName_1
        '
        Me.lblOpenElvName_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenElvName_1.Location = New System.Drawing.Point(308, 21)
        Me.lblOpenElvName_1.Name = "lblOpenElvName_1"
        Me.lblOpenElvName_1.Size = New System.Drawing.Size(29, 20)
        Me.lblOpenElvName_1.TabIndex = 419
        Me.lblOpenElvName_1.Text = "Elv"
        '
        'lblOpen_E_9
        '
        Me.lblOpen_E_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_9.Location = New System.Drawing.Point(212, 213)
        Me.lblOpen_E_9.Name = "lblOpen_E_9"
        Me.lblOpen_E_9.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_9.TabIndex = 403
        Me.lblOpen_E_9.Text = "000,00.000"
        Me.lblOpen_E_9.Visible = False
        '
        'lblOpen_E_8
        '
        Me.lblOpen_E_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_8.Location = New System.Drawing.Point(212, 189)
        Me.lblOpen_E_8.Name = "lblOpen_E_8"
        Me.lblOpen_E_8.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_8.TabIndex = 402
        Me.lblOpen_E_8.Text = "000,00.000"
        Me.lblOpen_E_8.Visible = False
        '
        'lblOpen_E_7
        '
        Me.lblOpen_E_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_7.Location = New System.Drawing.Point(212, 165)
        Me.lblOpen_E_7.Name = "lblOpen_E_7"
        Me.lblOpen_E_7.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_7.TabIndex = 401
        Me.lblOpen_E_7.Text = "000,00.000"
        Me.lblOpen_E_7.Visible = False
        '
        'lblOpen_E_6
        '
        Me.lblOpen_E_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_6.Location = New System.Drawing.Point(212, 141)
        Me.lblOpen_E_6.Name = "lblOpen_E_6"
        Me.lblOpen_E_6.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_6.TabIndex = 400
        Me.lblOpen_E_6.Text = "000,00.000"
        Me.lblOpen_E_6.Visible = False
        '
        'lblOpen_E_5
        '
        Me.lblOpen_E_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_5.Location = New System.Drawing.Point(212, 117)
        Me.lblOpen_E_5.Name = "lblOpen_E_5"
        Me.lblOpen_E_5.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_5.TabIndex = 399
        Me.lblOpen_E_5.Text = "000,00.000"
        Me.lblOpen_E_5.Visible = False
        '
        'lblOpen_E_4
        '
        Me.lblOpen_E_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_4.Location = New System.Drawing.Point(212, 94)
        Me.lblOpen_E_4.Name = "lblOpen_E_4"
        Me.lblOpen_E_4.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_4.TabIndex = 398
        Me.lblOpen_E_4.Text = "000,00.000"
        Me.lblOpen_E_4.Visible = False
        '
        'lblOpen_E_3
        '
        Me.lblOpen_E_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_3.Location = New System.Drawing.Point(212, 70)
        Me.lblOpen_E_3.Name = "lblOpen_E_3"
        Me.lblOpen_E_3.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_3.TabIndex = 397
        Me.lblOpen_E_3.Text = "000,00.000"
        Me.lblOpen_E_3.Visible = False
        '
        'lblOpen_E_2
        '
        Me.lblOpen_E_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_2.Location = New System.Drawing.Point(212, 45)
        Me.lblOpen_E_2.Name = "lblOpen_E_2"
        Me.lblOpen_E_2.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_2.TabIndex = 396
        Me.lblOpen_E_2.Text = "000,00.000"
        Me.lblOpen_E_2.Visible = False
        '
        'lblOpen_E_1
        '
        Me.lblOpen_E_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_E_1.Location = New System.Drawing.Point(212, 21)
        Me.lblOpen_E_1.Name = "lblOpen_E_1"
        Me.lblOpen_E_1.Size = New System.Drawing.Size(88, 20)
        Me.lblOpen_E_1.TabIndex = 395
        Me.lblOpen_E_1.Text = "000,00.000"
        Me.lblOpen_E_1.Visible = False
        '
        'lblOe_9
        '
        Me.lblOe_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_9.Location = New System.Drawing.Point(187, 213)
        Me.lblOe_9.Name = "lblOe_9"
        Me.lblOe_9.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_9.TabIndex = 379
        Me.lblOe_9.Text = "- E"
        '
        'lblOe_8
        '
        Me.lblOe_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_8.Location = New System.Drawing.Point(187, 189)
        Me.lblOe_8.Name = "lblOe_8"
        Me.lblOe_8.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_8.TabIndex = 378
        Me.lblOe_8.Text = "- E"
        '
        'lblOe_7
        '
        Me.lblOe_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_7.Location = New System.Drawing.Point(187, 165)
        Me.lblOe_7.Name = "lblOe_7"
        Me.lblOe_7.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_7.TabIndex = 377
        Me.lblOe_7.Text = "- E"
        '
        'lblOe_6
        '
        Me.lblOe_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_6.Location = New System.Drawing.Point(187, 141)
        Me.lblOe_6.Name = "lblOe_6"
        Me.lblOe_6.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_6.TabIndex = 376
        Me.lblOe_6.Text = "- E"
        '
        'lblOe_5
        '
        Me.lblOe_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_5.Location = New System.Drawing.Point(187, 117)
        Me.lblOe_5.Name = "lblOe_5"
        Me.lblOe_5.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_5.TabIndex = 375
        Me.lblOe_5.Text = "- E"
        '
        'lblOe_4
        '
        Me.lblOe_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_4.Location = New System.Drawing.Point(187, 94)
        Me.lblOe_4.Name = "lblOe_4"
        Me.lblOe_4.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_4.TabIndex = 374
        Me.lblOe_4.Text = "- E"
        '
        'lblOe_3
        '
        Me.lblOe_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_3.Location = New System.Drawing.Point(187, 70)
        Me.lblOe_3.Name = "lblOe_3"
        Me.lblOe_3.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_3.TabIndex = 373
        Me.lblOe_3.Text = "- E"
        '
        'lblOe_2
        '
        Me.lblOe_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_2.Location = New System.Drawing.Point(187, 45)
        Me.lblOe_2.Name = "lblOe_2"
        Me.lblOe_2.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_2.TabIndex = 372
        Me.lblOe_2.Text = "- E"
        '
        'lblOe_1
        '
        Me.lblOe_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOe_1.Location = New System.Drawing.Point(187, 21)
        Me.lblOe_1.Name = "lblOe_1"
        Me.lblOe_1.Size = New System.Drawing.Size(28, 20)
        Me.lblOe_1.TabIndex = 371
        Me.lblOe_1.Text = "- E"
        '
        'lblOpen_N_9
        '
        Me.lblOpen_N_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_9.Location = New System.Drawing.Point(107, 213)
        Me.lblOpen_N_9.Name = "lblOpen_N_9"
        Me.lblOpen_N_9.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_9.TabIndex = 355
        Me.lblOpen_N_9.Text = "00,00.000"
        Me.lblOpen_N_9.Visible = False
        '
        'lblOpen_N_8
        '
        Me.lblOpen_N_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_8.Location = New System.Drawing.Point(107, 189)
        Me.lblOpen_N_8.Name = "lblOpen_N_8"
        Me.lblOpen_N_8.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_8.TabIndex = 354
        Me.lblOpen_N_8.Text = "00,00.000"
        Me.lblOpen_N_8.Visible = False
        '
        'lblOpen_N_7
        '
        Me.lblOpen_N_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_7.Location = New System.Drawing.Point(107, 165)
        Me.lblOpen_N_7.Name = "lblOpen_N_7"
        Me.lblOpen_N_7.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_7.TabIndex = 353
        Me.lblOpen_N_7.Text = "00,00.000"
        Me.lblOpen_N_7.Visible = False
        '
        'lblOpen_N_6
        '
        Me.lblOpen_N_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_6.Location = New System.Drawing.Point(107, 141)
        Me.lblOpen_N_6.Name = "lblOpen_N_6"
        Me.lblOpen_N_6.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_6.TabIndex = 352
        Me.lblOpen_N_6.Text = "00,00.000"
        Me.lblOpen_N_6.Visible = False
        '
        'lblOpen_N_5
        '
        Me.lblOpen_N_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_5.Location = New System.Drawing.Point(107, 117)
        Me.lblOpen_N_5.Name = "lblOpen_N_5"
        Me.lblOpen_N_5.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_5.TabIndex = 351
        Me.lblOpen_N_5.Text = "00,00.000"
        Me.lblOpen_N_5.Visible = False
        '
        'lblOpen_N_4
        '
        Me.lblOpen_N_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_4.Location = New System.Drawing.Point(107, 94)
        Me.lblOpen_N_4.Name = "lblOpen_N_4"
        Me.lblOpen_N_4.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_4.TabIndex = 350
        Me.lblOpen_N_4.Text = "00,00.000"
        Me.lblOpen_N_4.Visible = False
        '
        'lblOpen_N_3
        '
        Me.lblOpen_N_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_3.Location = New System.Drawing.Point(107, 70)
        Me.lblOpen_N_3.Name = "lblOpen_N_3"
        Me.lblOpen_N_3.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_3.TabIndex = 349
        Me.lblOpen_N_3.Text = "00,00.000"
        Me.lblOpen_N_3.Visible = False
        '
        'lblOpen_N_2
        '
        Me.lblOpen_N_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_2.Location = New System.Drawing.Point(107, 45)
        Me.lblOpen_N_2.Name = "lblOpen_N_2"
        Me.lblOpen_N_2.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_2.TabIndex = 348
        Me.lblOpen_N_2.Text = "00,00.000"
        Me.lblOpen_N_2.Visible = False
        '
        'lblOpen_N_1
        '
        Me.lblOpen_N_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_N_1.Location = New System.Drawing.Point(107, 21)
        Me.lblOpen_N_1.Name = "lblOpen_N_1"
        Me.lblOpen_N_1.Size = New System.Drawing.Size(80, 20)
        Me.lblOpen_N_1.TabIndex = 347
        Me.lblOpen_N_1.Text = "00,00.000"
        Me.lblOpen_N_1.Visible = False
        '
        'lblOpen_Elv_9
        '
        Me.lblOpen_Elv_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_9.Location = New System.Drawing.Point(335, 213)
        Me.lblOpen_Elv_9.Name = "lblOpen_Elv_9"
        Me.lblOpen_Elv_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_9.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_9.TabIndex = 332
        Me.lblOpen_Elv_9.Text = "00.000"
        Me.lblOpen_Elv_9.Visible = False
        '
        'lblOpen_Elv_8
        '
        Me.lblOpen_Elv_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_8.Location = New System.Drawing.Point(335, 189)
        Me.lblOpen_Elv_8.Name = "lblOpen_Elv_8"
        Me.lblOpen_Elv_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_8.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_8.TabIndex = 331
        Me.lblOpen_Elv_8.Text = "00.000"
        Me.lblOpen_Elv_8.Visible = False
        '
        'lblOpen_Elv_7
        '
        Me.lblOpen_Elv_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_7.Location = New System.Drawing.Point(335, 165)
        Me.lblOpen_Elv_7.Name = "lblOpen_Elv_7"
        Me.lblOpen_Elv_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_7.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_7.TabIndex = 330
        Me.lblOpen_Elv_7.Text = "00.000"
        Me.lblOpen_Elv_7.Visible = False
        '
        'lblOpen_Elv_6
        '
        Me.lblOpen_Elv_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_6.Location = New System.Drawing.Point(335, 141)
        Me.lblOpen_Elv_6.Name = "lblOpen_Elv_6"
        Me.lblOpen_Elv_6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_6.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_6.TabIndex = 329
        Me.lblOpen_Elv_6.Text = "00.000"
        Me.lblOpen_Elv_6.Visible = False
        '
        'lblOpen_Elv_5
        '
        Me.lblOpen_Elv_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_5.Location = New System.Drawing.Point(335, 117)
        Me.lblOpen_Elv_5.Name = "lblOpen_Elv_5"
        Me.lblOpen_Elv_5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_5.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_5.TabIndex = 328
        Me.lblOpen_Elv_5.Text = "00.000"
        Me.lblOpen_Elv_5.Visible = False
        '
        'lblOpen_Elv_4
        '
        Me.lblOpen_Elv_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_4.Location = New System.Drawing.Point(335, 94)
        Me.lblOpen_Elv_4.Name = "lblOpen_Elv_4"
        Me.lblOpen_Elv_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_4.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_4.TabIndex = 327
        Me.lblOpen_Elv_4.Text = "00.000"
        Me.lblOpen_Elv_4.Visible = False
        '
        'lblOpen_Elv_3
        '
        Me.lblOpen_Elv_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_3.Location = New System.Drawing.Point(335, 70)
        Me.lblOpen_Elv_3.Name = "lblOpen_Elv_3"
        Me.lblOpen_Elv_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_3.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_3.TabIndex = 326
        Me.lblOpen_Elv_3.Text = "00.000"
        Me.lblOpen_Elv_3.Visible = False
        '
        'lblOpen_Elv_2
        '
        Me.lblOpen_Elv_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_2.Location = New System.Drawing.Point(335, 45)
        Me.lblOpen_Elv_2.Name = "lblOpen_Elv_2"
        Me.lblOpen_Elv_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_2.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_2.TabIndex = 325
        Me.lblOpen_Elv_2.Text = "00.000"
        Me.lblOpen_Elv_2.Visible = False
        '
        'lblOpen_Elv_1
        '
        Me.lblOpen_Elv_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_Elv_1.Location = New System.Drawing.Point(335, 21)
        Me.lblOpen_Elv_1.Name = "lblOpen_Elv_1"
        Me.lblOpen_Elv_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOpen_Elv_1.Size = New System.Drawing.Size(60, 20)
        Me.lblOpen_Elv_1.TabIndex = 324
        Me.lblOpen_Elv_1.Text = "00.000"
        Me.lblOpen_Elv_1.Visible = False
        '
        'lblOpen_9
        '
        Me.lblOpen_9.AutoSize = True
        Me.lblOpen_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_9.Location = New System.Drawing.Point(20, 213)
        Me.lblOpen_9.Name = "lblOpen_9"
        Me.lblOpen_9.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_9.TabIndex = 242
        Me.lblOpen_9.Tag = " "
        Me.lblOpen_9.Text = "STPT 89: N"
        '
        'lblOpen_8
        '
        Me.lblOpen_8.AutoSize = True
        Me.lblOpen_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_8.Location = New System.Drawing.Point(20, 189)
        Me.lblOpen_8.Name = "lblOpen_8"
        Me.lblOpen_8.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_8.TabIndex = 235
        Me.lblOpen_8.Text = "STPT 88: N"
        '
        'lblOpen_7
        '
        Me.lblOpen_7.AutoSize = True
        Me.lblOpen_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_7.Location = New System.Drawing.Point(20, 165)
        Me.lblOpen_7.Name = "lblOpen_7"
        Me.lblOpen_7.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_7.TabIndex = 228
        Me.lblOpen_7.Text = "STPT 87: N"
        '
        'lblOpen_6
        '
        Me.lblOpen_6.AutoSize = True
        Me.lblOpen_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_6.Location = New System.Drawing.Point(20, 141)
        Me.lblOpen_6.Name = "lblOpen_6"
        Me.lblOpen_6.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_6.TabIndex = 221
        Me.lblOpen_6.Text = "STPT 86: N"
        '
        'lblOpen_5
        '
        Me.lblOpen_5.AutoSize = True
        Me.lblOpen_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_5.Location = New System.Drawing.Point(20, 117)
        Me.lblOpen_5.Name = "lblOpen_5"
        Me.lblOpen_5.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_5.TabIndex = 214
        Me.lblOpen_5.Text = "STPT 85: N"
        '
        'lblOpen_4
        '
        Me.lblOpen_4.AutoSize = True
        Me.lblOpen_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_4.Location = New System.Drawing.Point(20, 94)
        Me.lblOpen_4.Name = "lblOpen_4"
        Me.lblOpen_4.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_4.TabIndex = 207
        Me.lblOpen_4.Text = "STPT 84: N"
        '
        'lblOpen_3
        '
        Me.lblOpen_3.AutoSize = True
        Me.lblOpen_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_3.Location = New System.Drawing.Point(20, 70)
        Me.lblOpen_3.Name = "lblOpen_3"
        Me.lblOpen_3.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_3.TabIndex = 200
        Me.lblOpen_3.Text = "STPT 83: N"
        '
        'lblOpen_2
        '
        Me.lblOpen_2.AutoSize = True
        Me.lblOpen_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_2.Location = New System.Drawing.Point(20, 45)
        Me.lblOpen_2.Name = "lblOpen_2"
        Me.lblOpen_2.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_2.TabIndex = 189
        Me.lblOpen_2.Text = "STPT 82: N"
        '
        'lblOpen_1
        '
        Me.lblOpen_1.AutoSize = True
        Me.lblOpen_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen_1.Location = New System.Drawing.Point(20, 21)
        Me.lblOpen_1.Name = "lblOpen_1"
        Me.lblOpen_1.Size = New System.Drawing.Size(89, 18)
        Me.lblOpen_1.TabIndex = 178
        Me.lblOpen_1.Text = "STPT 81: N"
        '
        'lblOpenTarget_1
        '
        Me.lblOpenTarget_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_1.Location = New System.Drawing.Point(537, 21)
        Me.lblOpenTarget_1.Name = "lblOpenTarget_1"
        Me.lblOpenTarget_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_1.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_1.TabIndex = 466
        Me.lblOpenTarget_1.Text = "8888888888888"
        Me.lblOpenTarget_1.Visible = False
        '
        'lblOpenTarget_9
        '
        Me.lblOpenTarget_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_9.Location = New System.Drawing.Point(537, 213)
        Me.lblOpenTarget_9.Name = "lblOpenTarget_9"
        Me.lblOpenTarget_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_9.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_9.TabIndex = 474
        Me.lblOpenTarget_9.Text = "8888888888888"
        Me.lblOpenTarget_9.Visible = False
        '
        'lblOpenTarget_8
        '
        Me.lblOpenTarget_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_8.Location = New System.Drawing.Point(537, 189)
        Me.lblOpenTarget_8.Name = "lblOpenTarget_8"
        Me.lblOpenTarget_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_8.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_8.TabIndex = 473
        Me.lblOpenTarget_8.Text = "8888888888888"
        Me.lblOpenTarget_8.Visible = False
        '
        'lblOpenTarget_7
        '
        Me.lblOpenTarget_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_7.Location = New System.Drawing.Point(537, 165)
        Me.lblOpenTarget_7.Name = "lblOpenTarget_7"
        Me.lblOpenTarget_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_7.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_7.TabIndex = 472
        Me.lblOpenTarget_7.Text = "8888888888888"
        Me.lblOpenTarget_7.Visible = False
        '
        'lblOpenTarget_6
        '
        Me.lblOpenTarget_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_6.Location = New System.Drawing.Point(537, 141)
        Me.lblOpenTarget_6.Name = "lblOpenTarget_6"
        Me.lblOpenTarget_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_6.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_6.TabIndex = 471
        Me.lblOpenTarget_6.Text = "8888888888888"
        Me.lblOpenTarget_6.Visible = False
        '
        'lblOpenTarget_5
        '
        Me.lblOpenTarget_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_5.Location = New System.Drawing.Point(537, 117)
        Me.lblOpenTarget_5.Name = "lblOpenTarget_5"
        Me.lblOpenTarget_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_5.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_5.TabIndex = 470
        Me.lblOpenTarget_5.Text = "8888888888888"
        Me.lblOpenTarget_5.Visible = False
        '
        'lblOpenTarget_4
        '
        Me.lblOpenTarget_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_4.Location = New System.Drawing.Point(537, 94)
        Me.lblOpenTarget_4.Name = "lblOpenTarget_4"
        Me.lblOpenTarget_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_4.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_4.TabIndex = 469
        Me.lblOpenTarget_4.Text = "8888888888888"
        Me.lblOpenTarget_4.Visible = False
        '
        'lblOpenTarget_3
        '
        Me.lblOpenTarget_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_3.Location = New System.Drawing.Point(537, 70)
        Me.lblOpenTarget_3.Name = "lblOpenTarget_3"
        Me.lblOpenTarget_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_3.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_3.TabIndex = 468
        Me.lblOpenTarget_3.Text = "8888888888888"
        Me.lblOpenTarget_3.Visible = False
        '
        'lblOpenTarget_2
        '
        Me.lblOpenTarget_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpenTarget_2.Location = New System.Drawing.Point(537, 45)
        Me.lblOpenTarget_2.Name = "lblOpenTarget_2"
        Me.lblOpenTarget_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpenTarget_2.Size = New System.Drawing.Size(373, 20)
        Me.lblOpenTarget_2.TabIndex = 467
        Me.lblOpenTarget_2.Text = "8888888888888"
        Me.lblOpenTarget_2.Visible = False
        '
        'tabHarpoon
        '
        Me.tabHarpoon.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabHarpoon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabHarpoon.Controls.Add(Me.grpHpnControl)
        Me.tabHarpoon.Controls.Add(Me.grpHpnStpt)
        Me.tabHarpoon.Location = New System.Drawing.Point(4, 34)
        Me.tabHarpoon.Margin = New System.Windows.Forms.Padding(2)
        Me.tabHarpoon.Name = "tabHarpoon"
        Me.tabHarpoon.Size = New System.Drawing.Size(1242, 637)
        Me.tabHarpoon.TabIndex = 13
        Me.tabHarpoon.Text = "Open 2"
        '
        'grpHpnControl
        '
        Me.grpHpnControl.Controls.Add(Me.grpBackupHpn)
        Me.grpHpnControl.Controls.Add(Me.btnCopyHpnCtoM)
        Me.grpHpnControl.Controls.Add(Me.btnHpnInfo)
        Me.grpHpnControl.Controls.Add(Me.btnCopyHpnMtoC)
        Me.grpHpnControl.Controls.Add(Me.btnClearHpn)
    End Sub

End Class
