Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.tabPPTman.SuspendLayout()
        Me.grpPPTini.SuspendLayout()
        Me.grpPptInfo.SuspendLayout()
        Me.grpQuickSet.SuspendLayout()
        CType(Me.dgvPPT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEdit.SuspendLayout()
        Me.grpPersonal.SuspendLayout()
        Me.tabIFF.SuspendLayout()
        Me.grpOnOff.SuspendLayout()
        CType(Me.numMode3A_D4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode3A_D3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode3A_D2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode3A_D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode2_D4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode2_D3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode2_D2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode2_D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode1_D2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMode1_D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOpen.SuspendLayout()
        Me.grpOpenControl.SuspendLayout()
        Me.grpBackupOpen.SuspendLayout()
        Me.grpOpenStpt.SuspendLayout()
        Me.tabHarpoon.SuspendLayout()
        Me.grpHpnControl.SuspendLayout()
        Me.grpBackupHpn.SuspendLayout()
        Me.grpHpnStpt.SuspendLayout()
        Me.tabEWS.SuspendLayout()
        Me.grpBackup_EWS.SuspendLayout()
        Me.grpControl.SuspendLayout()
        Me.grpCMDS.SuspendLayout()
        Me.grpBingo.SuspendLayout()
        Me.grpProg_6.SuspendLayout()
        Me.grpProg_5.SuspendLayout()
        Me.grpProg_4.SuspendLayout()
        Me.grpProg_3.SuspendLayout()
        Me.grpProg_2.SuspendLayout()
        Me.grpProg_1.SuspendLayout()
        Me.tabMFD.SuspendLayout()
        Me.grpSJ_NI.SuspendLayout()
        Me.grpSJ.SuspendLayout()
        Me.grpBullseye.SuspendLayout()
        Me.grpDGFT_NI.SuspendLayout()
        Me.grpMSL_NI.SuspendLayout()
        Me.grpNAV_NI.SuspendLayout()
        Me.grpA_A_NI.SuspendLayout()
        Me.grpA_G_NI.SuspendLayout()
        Me.grpMSL.SuspendLayout()
        Me.grpBackup_MFD.SuspendLayout()
        Me.grpDGFT.SuspendLayout()
        Me.grpNAV.SuspendLayout()
        Me.grpA_G.SuspendLayout()
        Me.grpA_A.SuspendLayout()
        Me.tabRadio.SuspendLayout()
        Me.grpRadSetting.SuspendLayout()
        Me.grpBackup_RAD.SuspendLayout()
        Me.grpDatabase.SuspendLayout()
        Me.grpDbInfo.SuspendLayout()
        Me.grpCenter34.SuspendLayout()
        Me.grpCenter12.SuspendLayout()
        Me.grpRwy4.SuspendLayout()
        Me.grpRwy3.SuspendLayout()
        Me.grpRwy2.SuspendLayout()
        Me.grpRwy1.SuspendLayout()
        Me.grpRadioNav.SuspendLayout()
        Me.grpVHF.SuspendLayout()
        Me.grpUHF.SuspendLayout()
        Me.tabNavOffsets.SuspendLayout()
        Me.grpVRPTotal.SuspendLayout()
        Me.grpVRP.SuspendLayout()
        CType(Me.numVRP_BRG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRP_STPTnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRP_ELV_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRP_RNG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVRPPUP.SuspendLayout()
        CType(Me.numVRPPUP_BRG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPPUP_STPTnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPPUP_ELV_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPPUP_RNG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVRPOA1.SuspendLayout()
        CType(Me.numVRPOA1_RNG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPOA1_STPTnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPOA1_ELV_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPOA1_BRG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVRPOA2.SuspendLayout()
        CType(Me.numVRPOA2_RNG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPOA2_STPTnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPOA2_ELV_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVRPOA2_BRG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVIPTotal.SuspendLayout()
        Me.grpVIP.SuspendLayout()
        CType(Me.numVIP_BRG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIP_STPTnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIP_ELV_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIP_RNG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVIPPUP.SuspendLayout()
        CType(Me.numVIPPUP_BRG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPPUP_STPTnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPPUP_ELV_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPPUP_RNG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVIPOA1.SuspendLayout()
        CType(Me.numVIPOA1_RNG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPOA1_STPTnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPOA1_ELV_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPOA1_BRG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVIPOA2.SuspendLayout()
        CType(Me.numVIPOA2_RNG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPOA2_STPTnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPOA2_ELV_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVIPOA2_BRG_VAL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOffsetSelections.SuspendLayout()
        Me.tabSystems.SuspendLayout()
        Me.grpDed.SuspendLayout()
        Me.grpSnsrPwr.SuspendLayout()
        Me.grpLaser.SuspendLayout()
        Me.grpMiscPanel.SuspendLayout()
        Me.grpQuickSystem.SuspendLayout()
        Me.grpBackup_SYS.SuspendLayout()
        Me.grpWingSpans.SuspendLayout()
        Me.grpViews.SuspendLayout()
        Me.grpICP.SuspendLayout()
        Me.grpHUD.SuspendLayout()
        Me.tabWeapons.SuspendLayout()
        Me.grpBackup_WPN.SuspendLayout()
        Me.grpFCC_AGB_P2.SuspendLayout()
        Me.grpCluster_2.SuspendLayout()
        Me.grpBombs_2.SuspendLayout()
        Me.grpFCC_AGB_P1.SuspendLayout()
        Me.grpCluster_1.SuspendLayout()
        Me.grpBombs_1.SuspendLayout()
        Me.grpFCC_AGM.SuspendLayout()
        Me.grpFCC_AIM.SuspendLayout()
        Me.tabHarm.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpSubMode.SuspendLayout()
        Me.grpMode.SuspendLayout()
        Me.grpHarm_Table3.SuspendLayout()
        CType(Me.numTbl3_Thr5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl3_Thr4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl3_Thr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl3_Thr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl3_Thr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHarm_Table2.SuspendLayout()
        CType(Me.numTbl2_Thr5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl2_Thr4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl2_Thr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl2_Thr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl2_Thr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHarm_Table1.SuspendLayout()
        CType(Me.numTbl1_Thr5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl1_Thr4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl1_Thr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl1_Thr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTbl1_Thr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBackup_HARM.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPreset_2
        '
        Me.lblPreset_2.AutoSize = True
        Me.lblPreset_2.Location = New System.Drawing.Point(75, 28)
        Me.lblPreset_2.Name = "lblPreset_2"
        Me.lblPreset_2.Size = New System.Drawing.Size(64, 16)
        Me.lblPreset_2.TabIndex = 63
        Me.lblPreset_2.Text = "COMM 2:"
        '
        'cboPreset_2
        '
        Me.cboPreset_2.FormattingEnabled = True
        Me.cboPreset_2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cboPreset_2.Location = New System.Drawing.Point(139, 25)
        Me.cboPreset_2.Name = "cboPreset_2"
        Me.cboPreset_2.Size = New System.Drawing.Size(41, 24)
        Me.cboPreset_2.TabIndex = 62
        Me.cboPreset_2.Text = "0"
        '
        'btnVHF_20
        '
        Me.btnVHF_20.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_20.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_20.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_20.Location = New System.Drawing.Point(135, 471)
        Me.btnVHF_20.Name = "btnVHF_20"
        Me.btnVHF_20.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_20.TabIndex = 59
        Me.btnVHF_20.Text = "Change 20"
        Me.btnVHF_20.UseVisualStyleBackColor = False
        '
        'btnVHF_19
        '
        Me.btnVHF_19.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_19.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_19.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_19.Location = New System.Drawing.Point(135, 449)
        Me.btnVHF_19.Name = "btnVHF_19"
        Me.btnVHF_19.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_19.TabIndex = 58
        Me.btnVHF_19.Text = "Change 19"
        Me.btnVHF_19.UseVisualStyleBackColor = False
        '
        'btnVHF_18
        '
        Me.btnVHF_18.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_18.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_18.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_18.Location = New System.Drawing.Point(135, 427)
        Me.btnVHF_18.Name = "btnVHF_18"
        Me.btnVHF_18.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_18.TabIndex = 57
        Me.btnVHF_18.Text = "Change 18"
        Me.btnVHF_18.UseVisualStyleBackColor = False
        '
        'btnVHF_17
        '
        Me.btnVHF_17.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_17.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_17.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_17.Location = New System.Drawing.Point(135, 405)
        Me.btnVHF_17.Name = "btnVHF_17"
        Me.btnVHF_17.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_17.TabIndex = 56
        Me.btnVHF_17.Text = "Change 17"
        Me.btnVHF_17.UseVisualStyleBackColor = False
        '
        'btnVHF_16
        '
        Me.btnVHF_16.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_16.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_16.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_16.Location = New System.Drawing.Point(135, 383)
        Me.btnVHF_16.Name = "btnVHF_16"
        Me.btnVHF_16.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_16.TabIndex = 55
        Me.btnVHF_16.Text = "Change 16"
        Me.btnVHF_16.UseVisualStyleBackColor = False
        '
        'btnVHF_15
        '
        Me.btnVHF_15.BackColor = System.Drawing.Color.Silver
        Me.btnVHF_15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnVHF_15.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnVHF_15.ForeColor = System.Drawing.Color.Black
        Me.btnVHF_15.Location = New System.Drawing.Point(135, 361)
        Me.btnVHF_15.Name = "btnVHF_15"
        Me.btnVHF_15.Size = New System.Drawing.Size(70, 22)
        Me.btnVHF_15.TabIndex = 54
        Me.btnVHF_15.Text = "Change 15"
        Me.btnVHF_15.UseVisualStyleBackColor = False
        '
        'tabDTC
        '
        Me.tabDTC.Controls.Add(Me.tabMain)
        Me.tabDTC.Controls.Add(Me.tabSTPT)
        Me.tabDTC.Controls.Add(Me.tabTargets)
        Me.tabDTC.Controls.Add(Me.tabLines)
        Me.tabDTC.Controls.Add(Me.tabThreats)
        Me.tabDTC.Controls.Add(Me.tabPPTman)
        Me.tabDTC.Controls.Add(Me.tabIFF)
        Me.tabDTC.Controls.Add(Me.tabOpen)
        Me.tabDTC.Controls.Add(Me.tabHarpoon)
        Me.tabDTC.Controls.Add(Me.tabEWS)
        Me.tabDTC.Controls.Add(Me.tabMFD)
        Me.tabDTC.Controls.Add(Me.tabRadio)
        Me.tabDTC.Controls.Add(Me.tabNavOffsets)
        Me.tabDTC.Controls.Add(Me.tabSystems)
        Me.tabDTC.Controls.Add(Me.tabWeapons)
        Me.tabDTC.Controls.Add(Me.tabHarm)
        Me.tabDTC.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabDTC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tabDTC.ItemSize = New System.Drawing.Size(60, 30)
        Me.tabDTC.Location = New System.Drawing.Point(12, 5)
        Me.tabDTC.Multiline = True
        Me.tabDTC.Name = "tabDTC"
        Me.tabDTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabDTC.SelectedIndex = 0
        Me.tabDTC.Size = New System.Drawing.Size(1250, 675)
        Me.tabDTC.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabDTC.TabIndex = 59
        '
        'tabMain
        '
        Me.tabMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabMain.Controls.Add(Me.lblDTC_ID_Val)
        Me.tabMain.Controls.Add(Me.lblPilotName)
        Me.tabMain.Controls.Add(Me.grpCampaign)
        Me.tabMain.Controls.Add(Me.grpTE)
        Me.tabMain.Controls.Add(Me.btnPilot)
        Me.tabMain.Controls.Add(Me.lblDTC_ID)
        Me.tabMain.Controls.Add(Me.lblPilot)
        Me.tabMain.Controls.Add(Me.txtPilot)
        Me.tabMain.Location = New System.Drawing.Point(4, 34)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMain.Size = New System.Drawing.Size(1242, 637)
        Me.tabMain.TabIndex = 7
        Me.tabMain.Text = "MAIN"
        '
        'lblDTC_ID_Val
        '
        Me.lblDTC_ID_Val.BackColor = System.Drawing.Color.Transparent
        Me.lblDTC_ID_Val.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblDTC_ID_Val.ForeColor = System.Drawing.Color.White
        Me.lblDTC_ID_Val.Location = New System.Drawing.Point(490, 77)
        Me.lblDTC_ID_Val.Name = "lblDTC_ID_Val"
        Me.lblDTC_ID_Val.Size = New System.Drawing.Size(87, 32)
        Me.lblDTC_ID_Val.TabIndex = 464
        Me.lblDTC_ID_Val.Text = "126534"
        Me.lblDTC_ID_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPilotName
        '
        Me.lblPilotName.BackColor = System.Drawing.Color.Transparent
        Me.lblPilotName.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblPilotName.ForeColor = System.Drawing.Color.White
        Me.lblPilotName.Location = New System.Drawing.Point(363, 30)
        Me.lblPilotName.Name = "lblPilotName"
        Me.lblPilotName.Size = New System.Drawing.Size(225, 32)
        Me.lblPilotName.TabIndex = 463
        Me.lblPilotName.Text = "Viper"
        Me.lblPilotName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpCampaign
        '
        Me.grpCampaign.BackColor = System.Drawing.Color.Transparent
        Me.grpCampaign.Controls.Add(Me.lblLoadError)
        Me.grpCampaign.Controls.Add(Me.lblCallsignfName)
        Me.grpCampaign.Controls.Add(Me.lblCampSaved)
        Me.grpCampaign.Controls.Add(Me.lblCampLoaded)
        Me.grpCampaign.Controls.Add(Me.btnSaveCampFile)
        Me.grpCampaign.Controls.Add(Me.btnGetCampFile)
        Me.grpCampaign.Controls.Add(Me.lblCampaign)
        Me.grpCampaign.Location = New System.Drawing.Point(153, 125)
        Me.grpCampaign.Name = "grpCampaign"
        Me.grpCampaign.Size = New System.Drawing.Size(950, 200)
        Me.grpCampaign.TabIndex = 462
        Me.grpCampaign.TabStop = False
        '
        'lblLoadError
        '
        Me.lblLoadError.BackColor = System.Drawing.Color.Transparent
        Me.lblLoadError.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblLoadError.ForeColor = System.Drawing.Color.White
        Me.lblLoadError.Location = New System.Drawing.Point(42, 166)
        Me.lblLoadError.Name = "lblLoadError"
        Me.lblLoadError.Size = New System.Drawing.Size(893, 16)
        Me.lblLoadError.TabIndex = 468
        Me.lblLoadError.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLoadError.Visible = False
        '
        'lblCallsignfName
        '
        Me.lblCallsignfName.AutoSize = True
        Me.lblCallsignfName.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignfName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCallsignfName.ForeColor = System.Drawing.Color.White
        Me.lblCallsignfName.Location = New System.Drawing.Point(42, 134)
        Me.lblCallsignfName.Name = "lblCallsignfName"
        Me.lblCallsignfName.Size = New System.Drawing.Size(195, 16)
        Me.lblCallsignfName.TabIndex = 467
        Me.lblCallsignfName.Text = "C:\Falcon4\Config\Callsign.ini"
        Me.lblCallsignfName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCallsignfName.Visible = False
        '
        'lblCampSaved
        '
        Me.lblCampSaved.AutoSize = True
        Me.lblCampSaved.BackColor = System.Drawing.Color.Transparent
        Me.lblCampSaved.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblCampSaved.ForeColor = System.Drawing.Color.White
        Me.lblCampSaved.Location = New System.Drawing.Point(271, 89)
        Me.lblCampSaved.Name = "lblCampSaved"
        Me.lblCampSaved.Size = New System.Drawing.Size(111, 24)
        Me.lblCampSaved.TabIndex = 466
        Me.lblCampSaved.Text = "Saved OK"
        Me.lblCampSaved.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCampSaved.Visible = False
        '
        'lblCampLoaded
        '
        Me.lblCampLoaded.AutoSize = True
        Me.lblCampLoaded.BackColor = System.Drawing.Color.Transparent
        Me.lblCampLoaded.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblCampLoaded.ForeColor = System.Drawing.Color.White
        Me.lblCampLoaded.Location = New System.Drawing.Point(271, 48)
        Me.lblCampLoaded.Name = "lblCampLoaded"
        Me.lblCampLoaded.Size = New System.Drawing.Size(187, 24)
        Me.lblCampLoaded.TabIndex = 465
        Me.lblCampLoaded.Text = "Data NOT Loaded"
        Me.lblCampLoaded.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveCampFile
        '
        Me.btnSaveCampFile.BackColor = System.Drawing.Color.Silver
        Me.btnSaveCampFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveCampFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnSaveCampFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveCampFile.Location = New System.Drawing.Point(555, 85)
        Me.btnSaveCampFile.Name = "btnSaveCampFile"
        Me.btnSaveCampFile.Size = New System.Drawing.Size(190, 35)
        Me.btnSaveCampFile.TabIndex = 464
        Me.btnSaveCampFile.Text = "Save Callsign.ini File"
        Me.btnSaveCampFile.UseVisualStyleBackColor = False
        '
        'btnGetCampFile
        '
        Me.btnGetCampFile.BackColor = System.Drawing.Color.Silver
        Me.btnGetCampFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetCampFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnGetCampFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGetCampFile.Location = New System.Drawing.Point(555, 44)
        Me.btnGetCampFile.Name = "btnGetCampFile"
        Me.btnGetCampFile.Size = New System.Drawing.Size(190, 35)
        Me.btnGetCampFile.TabIndex = 463
        Me.btnGetCampFile.Text = "Open Callsign.ini File"
        Me.btnGetCampFile.UseVisualStyleBackColor = False
        '
        'lblCampaign
        '
        Me.lblCampaign.BackColor = System.Drawing.Color.Transparent
        Me.lblCampaign.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblCampaign.ForeColor = System.Drawing.Color.White
        Me.lblCampaign.Location = New System.Drawing.Point(41, 44)
        Me.lblCampaign.Name = "lblCampaign"
        Me.lblCampaign.Size = New System.Drawing.Size(173, 76)
        Me.lblCampaign.TabIndex = 462
        Me.lblCampaign.Text = "Callsign.ini Systems and Campaign Data"
        Me.lblCampaign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpTE
        '
        Me.grpTE.BackColor = System.Drawing.Color.Transparent
        Me.grpTE.Controls.Add(Me.lblTEfName)
        Me.grpTE.Controls.Add(Me.lblTESaved)
        Me.grpTE.Controls.Add(Me.lblTELoaded)
        Me.grpTE.Controls.Add(Me.btnSaveTEFile)
        Me.grpTE.Controls.Add(Me.btnGetTEFile)
        Me.grpTE.Controls.Add(Me.lblTE)
        Me.grpTE.Location = New System.Drawing.Point(153, 352)
        Me.grpTE.Name = "grpTE"
        Me.grpTE.Size = New System.Drawing.Size(950, 200)
        Me.grpTE.TabIndex = 461
        Me.grpTE.TabStop = False
        '
        'lblTEfName
        '
        Me.lblTEfName.AutoSize = True
        Me.lblTEfName.BackColor = System.Drawing.Color.Transparent
        Me.lblTEfName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTEfName.ForeColor = System.Drawing.Color.White
        Me.lblTEfName.Location = New System.Drawing.Point(42, 132)
        Me.lblTEfName.Name = "lblTEfName"
        Me.lblTEfName.Size = New System.Drawing.Size(251, 16)
        Me.lblTEfName.TabIndex = 468
        Me.lblTEfName.Text = "C:\Falcon4\Campaign\Save\Mission.ini"
        Me.lblTEfName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTEfName.Visible = False
        '
        'lblTESaved
        '
        Me.lblTESaved.AutoSize = True
        Me.lblTESaved.BackColor = System.Drawing.Color.Transparent
        Me.lblTESaved.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTESaved.ForeColor = System.Drawing.Color.White
        Me.lblTESaved.Location = New System.Drawing.Point(271, 90)
        Me.lblTESaved.Name = "lblTESaved"
        Me.lblTESaved.Size = New System.Drawing.Size(111, 24)
        Me.lblTESaved.TabIndex = 465
        Me.lblTESaved.Text = "Saved OK"
        Me.lblTESaved.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTESaved.Visible = False
        '
        'lblTELoaded
        '
        Me.lblTELoaded.AutoSize = True
        Me.lblTELoaded.BackColor = System.Drawing.Color.Transparent
        Me.lblTELoaded.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTELoaded.ForeColor = System.Drawing.Color.White
        Me.lblTELoaded.Location = New System.Drawing.Point(271, 49)
        Me.lblTELoaded.Name = "lblTELoaded"
        Me.lblTELoaded.Size = New System.Drawing.Size(187, 24)
        Me.lblTELoaded.TabIndex = 464
        Me.lblTELoaded.Text = "Data NOT Loaded"
        Me.lblTELoaded.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveTEFile
        '
        Me.btnSaveTEFile.BackColor = System.Drawing.Color.Silver
        Me.btnSaveTEFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveTEFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnSaveTEFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveTEFile.Location = New System.Drawing.Point(555, 86)
        Me.btnSaveTEFile.Name = "btnSaveTEFile"
        Me.btnSaveTEFile.Size = New System.Drawing.Size(190, 35)
        Me.btnSaveTEFile.TabIndex = 463
        Me.btnSaveTEFile.Text = "Save Mission.ini File"
        Me.btnSaveTEFile.UseVisualStyleBackColor = False
        '
        'btnGetTEFile
        '
        Me.btnGetTEFile.BackColor = System.Drawing.Color.Silver
        Me.btnGetTEFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetTEFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnGetTEFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGetTEFile.Location = New System.Drawing.Point(555, 45)
        Me.btnGetTEFile.Name = "btnGetTEFile"
        Me.btnGetTEFile.Size = New System.Drawing.Size(190, 35)
        Me.btnGetTEFile.TabIndex = 462
        Me.btnGetTEFile.Text = "Open Mission.ini File"
        Me.btnGetTEFile.UseVisualStyleBackColor = False
        '
        'lblTE
        '
        Me.lblTE.BackColor = System.Drawing.Color.Transparent
        Me.lblTE.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblTE.ForeColor = System.Drawing.Color.White
        Me.lblTE.Location = New System.Drawing.Point(36, 58)
        Me.lblTE.Name = "lblTE"
        Me.lblTE.Size = New System.Drawing.Size(173, 42)
        Me.lblTE.TabIndex = 461
        Me.lblTE.Text = "TE Mission Data"
        Me.lblTE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPilot
        '
        Me.btnPilot.BackColor = System.Drawing.Color.Silver
        Me.btnPilot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPilot.ForeColor = System.Drawing.Color.Black
        Me.btnPilot.Location = New System.Drawing.Point(594, 35)
        Me.btnPilot.Name = "btnPilot"
        Me.btnPilot.Size = New System.Drawing.Size(84, 28)
        Me.btnPilot.TabIndex = 449
        Me.btnPilot.Text = "Change"
        Me.btnPilot.UseVisualStyleBackColor = False
        '
        'lblDTC_ID
        '
        Me.lblDTC_ID.BackColor = System.Drawing.Color.Transparent
        Me.lblDTC_ID.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblDTC_ID.ForeColor = System.Drawing.Color.White
        Me.lblDTC_ID.Location = New System.Drawing.Point(406, 77)
        Me.lblDTC_ID.Name = "lblDTC_ID"
        Me.lblDTC_ID.Size = New System.Drawing.Size(87, 32)
        Me.lblDTC_ID.TabIndex = 448
        Me.lblDTC_ID.Text = "DTC ID:"
        Me.lblDTC_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPilot
        '
        Me.lblPilot.BackColor = System.Drawing.Color.Transparent
        Me.lblPilot.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblPilot.ForeColor = System.Drawing.Color.White
        Me.lblPilot.Location = New System.Drawing.Point(304, 30)
        Me.lblPilot.Name = "lblPilot"
        Me.lblPilot.Size = New System.Drawing.Size(62, 32)
        Me.lblPilot.TabIndex = 447
        Me.lblPilot.Text = "Pilot:"
        Me.lblPilot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPilot
        '
        Me.txtPilot.Location = New System.Drawing.Point(363, 35)
        Me.txtPilot.Name = "txtPilot"
        Me.txtPilot.Size = New System.Drawing.Size(216, 26)
        Me.txtPilot.TabIndex = 450
        Me.txtPilot.Visible = False
        '
        'tabSTPT
        '
        Me.tabSTPT.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabSTPT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tabSTPT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tabSTPT.Controls.Add(Me.grpStptControl)
        Me.tabSTPT.Controls.Add(Me.grpSTPT)
        Me.tabSTPT.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabSTPT.Location = New System.Drawing.Point(4, 34)
        Me.tabSTPT.Margin = New System.Windows.Forms.Padding(0)
        Me.tabSTPT.Name = "tabSTPT"
        Me.tabSTPT.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSTPT.Size = New System.Drawing.Size(1242, 637)
        Me.tabSTPT.TabIndex = 0
        Me.tabSTPT.Text = "STPT"
        '
        'grpStptControl
        '
        Me.grpStptControl.Controls.Add(Me.btnRebuildStptList)
        Me.grpStptControl.Controls.Add(Me.btnCopyStptCtoM)
        Me.grpStptControl.Controls.Add(Me.btnStptInfo)
        Me.grpStptControl.Controls.Add(Me.btnCopyStptMtoC)
        Me.grpStptControl.Controls.Add(Me.btnClearStpt)
        Me.grpStptControl.Controls.Add(Me.lblCamp_TE)
        Me.grpStptControl.Controls.Add(Me.btnCampaign)
        Me.grpStptControl.Controls.Add(Me.btnSaveDtcStpt)
        Me.grpStptControl.Controls.Add(Me.btnTE)
        Me.grpStptControl.Controls.Add(Me.lblCallsignName)
        Me.grpStptControl.Controls.Add(Me.lblMissionName)
        Me.grpStptControl.Controls.Add(Me.pnlStptMissionGreen)
        Me.grpStptControl.Controls.Add(Me.pnlStptMissionRed)
        Me.grpStptControl.Controls.Add(Me.pnlStptCallsignGreen)
        Me.grpStptControl.Controls.Add(Me.pnlStptCallsignRed)
        Me.grpStptControl.Location = New System.Drawing.Point(20, 4)
        Me.grpStptControl.Name = "grpStptControl"
        Me.grpStptControl.Size = New System.Drawing.Size(266, 410)
        Me.grpStptControl.TabIndex = 465
        Me.grpStptControl.TabStop = False
        '
        'btnCopyStptCtoM
        '
        Me.btnCopyStptCtoM.BackColor = System.Drawing.Color.Silver
        Me.btnCopyStptCtoM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyStptCtoM.ForeColor = System.Drawing.Color.Black
        Me.btnCopyStptCtoM.Location = New System.Drawing.Point(11, 208)
        Me.btnCopyStptCtoM.Name = "btnCopyStptCtoM"
        Me.btnCopyStptCtoM.Size = New System.Drawing.Size(245, 30)
        Me.btnCopyStptCtoM.TabIndex = 486
        Me.btnCopyStptCtoM.Text = "Copy Callsign.ini to Mission.ini"
        Me.btnCopyStptCtoM.UseVisualStyleBackColor = False
        '
        'btnStptInfo
        '
        Me.btnStptInfo.Location = New System.Drawing.Point(230, 55)
        Me.btnStptInfo.Name = "btnStptInfo"
        Me.btnStptInfo.Size = New System.Drawing.Size(26, 26)
        Me.btnStptInfo.TabIndex = 466
        Me.btnStptInfo.Text = "?"
        Me.btnStptInfo.UseVisualStyleBackColor = True
        '
        'btnCopyStptMtoC
        '
        Me.btnCopyStptMtoC.BackColor = System.Drawing.Color.Silver
        Me.btnCopyStptMtoC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyStptMtoC.ForeColor = System.Drawing.Color.Black
        Me.btnCopyStptMtoC.Location = New System.Drawing.Point(11, 172)
        Me.btnCopyStptMtoC.Name = "btnCopyStptMtoC"
        Me.btnCopyStptMtoC.Size = New System.Drawing.Size(245, 30)
        Me.btnCopyStptMtoC.TabIndex = 485
        Me.btnCopyStptMtoC.Text = "Copy Mission.ini to Callsign.ini"
        Me.btnCopyStptMtoC.UseVisualStyleBackColor = False
        '
        'btnClearStpt
        '
        Me.btnClearStpt.BackColor = System.Drawing.Color.Silver
        Me.btnClearStpt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearStpt.ForeColor = System.Drawing.Color.Black
        Me.btnClearStpt.Location = New System.Drawing.Point(11, 244)
        Me.btnClearStpt.Name = "btnClearStpt"
        Me.btnClearStpt.Size = New System.Drawing.Size(245, 30)
        Me.btnClearStpt.TabIndex = 484
        Me.btnClearStpt.Text = "Clear All STPTs"
        Me.btnClearStpt.UseVisualStyleBackColor = False
        '
        'lblCamp_TE
        '
        Me.lblCamp_TE.BackColor = System.Drawing.Color.Transparent
        Me.lblCamp_TE.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblCamp_TE.ForeColor = System.Drawing.Color.White
        Me.lblCamp_TE.Location = New System.Drawing.Point(11, 12)
        Me.lblCamp_TE.Name = "lblCamp_TE"
        Me.lblCamp_TE.Size = New System.Drawing.Size(250, 32)
        Me.lblCamp_TE.TabIndex = 446
        Me.lblCamp_TE.Text = "Campaign coordinates"
        Me.lblCamp_TE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCampaign
        '
        Me.btnCampaign.BackColor = System.Drawing.Color.Silver
        Me.btnCampaign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCampaign.ForeColor = System.Drawing.Color.Black
        Me.btnCampaign.Location = New System.Drawing.Point(11, 53)
        Me.btnCampaign.Name = "btnCampaign"
        Me.btnCampaign.Size = New System.Drawing.Size(95, 30)
        Me.btnCampaign.TabIndex = 444
        Me.btnCampaign.Text = "Callsign"
        Me.btnCampaign.UseVisualStyleBackColor = False
        '
        'btnSaveDtcStpt
        '
        Me.btnSaveDtcStpt.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcStpt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcStpt.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDtcStpt.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcStpt.Location = New System.Drawing.Point(11, 339)
        Me.btnSaveDtcStpt.Name = "btnSaveDtcStpt"
        Me.btnSaveDtcStpt.Size = New System.Drawing.Size(245, 50)
        Me.btnSaveDtcStpt.TabIndex = 455
        Me.btnSaveDtcStpt.Text = "Save DTC"
        Me.btnSaveDtcStpt.UseVisualStyleBackColor = False
        '
        'btnTE
        '
        Me.btnTE.BackColor = System.Drawing.Color.Silver
        Me.btnTE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTE.ForeColor = System.Drawing.Color.Black
        Me.btnTE.Location = New System.Drawing.Point(11, 117)
        Me.btnTE.Name = "btnTE"
        Me.btnTE.Size = New System.Drawing.Size(95, 30)
        Me.btnTE.TabIndex = 445
        Me.btnTE.Text = "Mission"
        Me.btnTE.UseVisualStyleBackColor = False
        '
        'lblCallsignName
        '
        Me.lblCallsignName.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignName.ForeColor = System.Drawing.Color.White
        Me.lblCallsignName.Location = New System.Drawing.Point(11, 86)
        Me.lblCallsignName.Name = "lblCallsignName"
        Me.lblCallsignName.Size = New System.Drawing.Size(200, 19)
        Me.lblCallsignName.TabIndex = 447
        Me.lblCallsignName.Text = "No Callsign file loaded"
        '
        'lblMissionName
        '
        Me.lblMissionName.BackColor = System.Drawing.Color.Transparent
        Me.lblMissionName.ForeColor = System.Drawing.Color.White
        Me.lblMissionName.Location = New System.Drawing.Point(11, 150)
        Me.lblMissionName.Name = "lblMissionName"
        Me.lblMissionName.Size = New System.Drawing.Size(200, 19)
        Me.lblMissionName.TabIndex = 448
        Me.lblMissionName.Text = "No Mission file loaded"
        '
        'pnlStptMissionGreen
        '
        Me.pnlStptMissionGreen.BackgroundImage = CType(resources.GetObject("pnlStptMissionGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlStptMissionGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlStptMissionGreen.Location = New System.Drawing.Point(112, 124)
        Me.pnlStptMissionGreen.Name = "pnlStptMissionGreen"
        Me.pnlStptMissionGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlStptMissionGreen.TabIndex = 464
        '
        'pnlStptMissionRed
        '
        Me.pnlStptMissionRed.BackgroundImage = CType(resources.GetObject("pnlStptMissionRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlStptMissionRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlStptMissionRed.Location = New System.Drawing.Point(112, 124)
        Me.pnlStptMissionRed.Name = "pnlStptMissionRed"
        Me.pnlStptMissionRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlStptMissionRed.TabIndex = 462
        '
        'pnlStptCallsignGreen
        '
        Me.pnlStptCallsignGreen.BackgroundImage = CType(resources.GetObject("pnlStptCallsignGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlStptCallsignGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlStptCallsignGreen.Location = New System.Drawing.Point(112, 60)
        Me.pnlStptCallsignGreen.Name = "pnlStptCallsignGreen"
        Me.pnlStptCallsignGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlStptCallsignGreen.TabIndex = 462
        '
        'pnlStptCallsignRed
        '
        Me.pnlStptCallsignRed.BackgroundImage = CType(resources.GetObject("pnlStptCallsignRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlStptCallsignRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlStptCallsignRed.Location = New System.Drawing.Point(112, 60)
        Me.pnlStptCallsignRed.Name = "pnlStptCallsignRed"
        Me.pnlStptCallsignRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlStptCallsignRed.TabIndex = 461
        '
        'grpSTPT
        '
        Me.grpSTPT.BackColor = System.Drawing.Color.Transparent
        Me.grpSTPT.Controls.Add(Me.lblAction24)
        Me.grpSTPT.Controls.Add(Me.lblAction23)
        Me.grpSTPT.Controls.Add(Me.lblAction22)
        Me.grpSTPT.Controls.Add(Me.lblAction21)
        Me.grpSTPT.Controls.Add(Me.lblAction20)
        Me.grpSTPT.Controls.Add(Me.lblAction19)
        Me.grpSTPT.Controls.Add(Me.lblAction18)
        Me.grpSTPT.Controls.Add(Me.lblAction17)
        Me.grpSTPT.Controls.Add(Me.lblAction16)
        Me.grpSTPT.Controls.Add(Me.lblAction15)
        Me.grpSTPT.Controls.Add(Me.lblAction14)
        Me.grpSTPT.Controls.Add(Me.lblAction13)
        Me.grpSTPT.Controls.Add(Me.lblAction12)
        Me.grpSTPT.Controls.Add(Me.lblAction11)
        Me.grpSTPT.Controls.Add(Me.lblAction10)
        Me.grpSTPT.Controls.Add(Me.lblAction9)
        Me.grpSTPT.Controls.Add(Me.lblAction8)
        Me.grpSTPT.Controls.Add(Me.lblAction7)
        Me.grpSTPT.Controls.Add(Me.lblAction6)
        Me.grpSTPT.Controls.Add(Me.lblAction5)
        Me.grpSTPT.Controls.Add(Me.lblAction4)
        Me.grpSTPT.Controls.Add(Me.lblAction3)
        Me.grpSTPT.Controls.Add(Me.lblAction2)
        Me.grpSTPT.Controls.Add(Me.lblAction1)
        Me.grpSTPT.Controls.Add(Me.btnChange_24)
        Me.grpSTPT.Controls.Add(Me.btnChange_23)
        Me.grpSTPT.Controls.Add(Me.btnChange_22)
        Me.grpSTPT.Controls.Add(Me.btnChange_21)
        Me.grpSTPT.Controls.Add(Me.btnChange_20)
        Me.grpSTPT.Controls.Add(Me.btnChange_19)
        Me.grpSTPT.Controls.Add(Me.btnChange_18)
        Me.grpSTPT.Controls.Add(Me.btnChange_17)
        Me.grpSTPT.Controls.Add(Me.btnChange_16)
        Me.grpSTPT.Controls.Add(Me.btnChange_15)
        Me.grpSTPT.Controls.Add(Me.btnChange_14)
        Me.grpSTPT.Controls.Add(Me.btnChange_13)
        Me.grpSTPT.Controls.Add(Me.btnChange_12)
        Me.grpSTPT.Controls.Add(Me.btnChange_11)
        Me.grpSTPT.Controls.Add(Me.btnChange_10)
        Me.grpSTPT.Controls.Add(Me.btnChange_9)
        Me.grpSTPT.Controls.Add(Me.btnChange_8)
        Me.grpSTPT.Controls.Add(Me.btnChange_7)
        Me.grpSTPT.Controls.Add(Me.btnChange_6)
        Me.grpSTPT.Controls.Add(Me.btnChange_5)
        Me.grpSTPT.Controls.Add(Me.btnChange_4)
        Me.grpSTPT.Controls.Add(Me.btnChange_3)
        Me.grpSTPT.Controls.Add(Me.btnChange_2)
        Me.grpSTPT.Controls.Add(Me.btnChange_1)
        Me.grpSTPT.Controls.Add(Me.lblElvName_23)
        Me.grpSTPT.Controls.Add(Me.lblElvName_22)
        Me.grpSTPT.Controls.Add(Me.lblElvName_21)
        Me.grpSTPT.Controls.Add(Me.lblElvName_20)
        Me.grpSTPT.Controls.Add(Me.lblElvName_19)
        Me.grpSTPT.Controls.Add(Me.lblElvName_18)
        Me.grpSTPT.Controls.Add(Me.lblElvName_17)
        Me.grpSTPT.Controls.Add(Me.lblElvName_16)
        Me.grpSTPT.Controls.Add(Me.lblElvName_24)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_24)
        Me.grpSTPT.Controls.Add(Me.lblElvName_15)
        Me.grpSTPT.Controls.Add(Me.lblElvName_14)
        Me.grpSTPT.Controls.Add(Me.lblElv_24)
        Me.grpSTPT.Controls.Add(Me.lblElvName_13)
        Me.grpSTPT.Controls.Add(Me.lblElvName_12)
        Me.grpSTPT.Controls.Add(Me.lblElvName_11)
        Me.grpSTPT.Controls.Add(Me.lblElvName_10)
        Me.grpSTPT.Controls.Add(Me.lblElvName_9)
        Me.grpSTPT.Controls.Add(Me.lblElvName_8)
        Me.grpSTPT.Controls.Add(Me.lblElvName_7)
        Me.grpSTPT.Controls.Add(Me.lblElvName_6)
        Me.grpSTPT.Controls.Add(Me.lblElvName_5)
        Me.grpSTPT.Controls.Add(Me.lblElvName_4)
        Me.grpSTPT.Controls.Add(Me.lblElvName_3)
        Me.grpSTPT.Controls.Add(Me.lblElvName_2)
        Me.grpSTPT.Controls.Add(Me.lblElvName_1)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_23)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_22)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_21)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_20)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_19)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_18)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_17)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_16)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_15)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_14)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_13)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_12)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_11)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_10)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_9)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_8)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_7)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_6)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_5)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_4)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_3)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_2)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_1)
        Me.grpSTPT.Controls.Add(Me.lblE_23)
        Me.grpSTPT.Controls.Add(Me.lblE_22)
        Me.grpSTPT.Controls.Add(Me.lblE_21)
        Me.grpSTPT.Controls.Add(Me.lblE_20)
        Me.grpSTPT.Controls.Add(Me.lblE_19)
        Me.grpSTPT.Controls.Add(Me.lblE_18)
        Me.grpSTPT.Controls.Add(Me.lblE_17)
        Me.grpSTPT.Controls.Add(Me.lblE_16)
        Me.grpSTPT.Controls.Add(Me.lblE_15)
        Me.grpSTPT.Controls.Add(Me.lblE_14)
        Me.grpSTPT.Controls.Add(Me.lblE_13)
        Me.grpSTPT.Controls.Add(Me.lblE_12)
        Me.grpSTPT.Controls.Add(Me.lblE_11)
        Me.grpSTPT.Controls.Add(Me.lblE_10)
        Me.grpSTPT.Controls.Add(Me.lblE_9)
        Me.grpSTPT.Controls.Add(Me.lblE_8)
        Me.grpSTPT.Controls.Add(Me.lblE_7)
        Me.grpSTPT.Controls.Add(Me.lblE_6)
        Me.grpSTPT.Controls.Add(Me.lblE_5)
        Me.grpSTPT.Controls.Add(Me.lblE_4)
        Me.grpSTPT.Controls.Add(Me.lblE_3)
        Me.grpSTPT.Controls.Add(Me.lblE_2)
        Me.grpSTPT.Controls.Add(Me.lblE_1)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_23)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_22)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_21)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_20)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_19)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_18)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_17)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_16)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_15)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_14)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_13)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_12)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_11)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_10)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_9)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_8)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_7)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_6)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_5)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_4)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_3)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_2)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_1)
        Me.grpSTPT.Controls.Add(Me.lblElv_23)
        Me.grpSTPT.Controls.Add(Me.lblElv_22)
        Me.grpSTPT.Controls.Add(Me.lblElv_21)
        Me.grpSTPT.Controls.Add(Me.lblElv_20)
        Me.grpSTPT.Controls.Add(Me.lblElv_19)
        Me.grpSTPT.Controls.Add(Me.lblElv_18)
        Me.grpSTPT.Controls.Add(Me.lblElv_17)
        Me.grpSTPT.Controls.Add(Me.lblElv_16)
        Me.grpSTPT.Controls.Add(Me.lblElv_15)
        Me.grpSTPT.Controls.Add(Me.lblElv_14)
        Me.grpSTPT.Controls.Add(Me.lblElv_13)
        Me.grpSTPT.Controls.Add(Me.lblElv_12)
        Me.grpSTPT.Controls.Add(Me.lblElv_11)
        Me.grpSTPT.Controls.Add(Me.lblElv_10)
        Me.grpSTPT.Controls.Add(Me.lblElv_9)
        Me.grpSTPT.Controls.Add(Me.lblElv_8)
        Me.grpSTPT.Controls.Add(Me.lblElv_7)
        Me.grpSTPT.Controls.Add(Me.lblElv_6)
        Me.grpSTPT.Controls.Add(Me.lblElv_5)
        Me.grpSTPT.Controls.Add(Me.lblElv_4)
        Me.grpSTPT.Controls.Add(Me.lblElv_3)
        Me.grpSTPT.Controls.Add(Me.lblElv_2)
        Me.grpSTPT.Controls.Add(Me.lblElv_1)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_23)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_22)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_21)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_20)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_19)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_18)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_12)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_17)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_16)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_15)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_14)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_13)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_11)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_10)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_9)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_8)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_7)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_6)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_5)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_4)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_3)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_2)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_1)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_E_24)
        Me.grpSTPT.Controls.Add(Me.lblE_24)
        Me.grpSTPT.Controls.Add(Me.lblSTPT_N_24)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_1)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_24)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_23)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_22)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_21)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_20)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_19)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_18)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_17)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_16)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_15)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_14)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_13)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_12)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_11)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_10)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_9)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_8)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_7)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_6)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_5)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_4)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_3)
        Me.grpSTPT.Controls.Add(Me.lblStptTarget_2)
        Me.grpSTPT.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSTPT.ForeColor = System.Drawing.Color.White
        Me.grpSTPT.Location = New System.Drawing.Point(298, 4)
        Me.grpSTPT.Name = "grpSTPT"
        Me.grpSTPT.Size = New System.Drawing.Size(670, 604)
        Me.grpSTPT.TabIndex = 0
        Me.grpSTPT.TabStop = False
        '
        'lblAction24
        '
        Me.lblAction24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction24.Location = New System.Drawing.Point(387, 572)
        Me.lblAction24.Name = "lblAction24"
        Me.lblAction24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction24.Size = New System.Drawing.Size(130, 20)
        Me.lblAction24.TabIndex = 442
        Me.lblAction24.Text = "8888888888888"
        Me.lblAction24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction24.Visible = False
        '
        'lblAction23
        '
        Me.lblAction23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction23.Location = New System.Drawing.Point(387, 548)
        Me.lblAction23.Name = "lblAction23"
        Me.lblAction23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction23.Size = New System.Drawing.Size(130, 20)
        Me.lblAction23.TabIndex = 465
        Me.lblAction23.Text = "8888888888888"
        Me.lblAction23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction23.Visible = False
        '
        'lblAction22
        '
        Me.lblAction22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction22.Location = New System.Drawing.Point(387, 524)
        Me.lblAction22.Name = "lblAction22"
        Me.lblAction22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction22.Size = New System.Drawing.Size(130, 20)
        Me.lblAction22.TabIndex = 464
        Me.lblAction22.Text = "8888888888888"
        Me.lblAction22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction22.Visible = False
        '
        'lblAction21
        '
        Me.lblAction21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction21.Location = New System.Drawing.Point(387, 500)
        Me.lblAction21.Name = "lblAction21"
        Me.lblAction21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction21.Size = New System.Drawing.Size(130, 20)
        Me.lblAction21.TabIndex = 463
        Me.lblAction21.Text = "8888888888888"
        Me.lblAction21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAction21.Visible = False
        '
        'lblAction20
        '
        Me.lblAction20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction20.Location = New System.Drawing.Point(387, 476)
        Me.lblAction20.Name = "lblAction20"
        Me.lblAction20.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
End Class
