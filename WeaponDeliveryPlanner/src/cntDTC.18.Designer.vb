Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart18()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.grpSnsrPwr.Controls.Add(Me.lblRalt)
        Me.grpSnsrPwr.ForeColor = System.Drawing.Color.White
        Me.grpSnsrPwr.Location = New System.Drawing.Point(705, 284)
        Me.grpSnsrPwr.Name = "grpSnsrPwr"
        Me.grpSnsrPwr.Size = New System.Drawing.Size(280, 100)
        Me.grpSnsrPwr.TabIndex = 452
        Me.grpSnsrPwr.TabStop = False
        Me.grpSnsrPwr.Text = "SNSR Power Panel"
        '
        'chbSnsrPowerIncl
        '
        Me.chbSnsrPowerIncl.AutoSize = True
        Me.chbSnsrPowerIncl.Location = New System.Drawing.Point(35, 25)
        Me.chbSnsrPowerIncl.Name = "chbSnsrPowerIncl"
        Me.chbSnsrPowerIncl.Size = New System.Drawing.Size(140, 23)
        Me.chbSnsrPowerIncl.TabIndex = 76
        Me.chbSnsrPowerIncl.Text = "Include in DTC"
        Me.chbSnsrPowerIncl.UseVisualStyleBackColor = True
        '
        'cboRalt
        '
        Me.cboRalt.FormattingEnabled = True
        Me.cboRalt.Items.AddRange(New Object() {"ON", "STBY", "OFF"})
        Me.cboRalt.Location = New System.Drawing.Point(139, 60)
        Me.cboRalt.Name = "cboRalt"
        Me.cboRalt.Size = New System.Drawing.Size(68, 27)
        Me.cboRalt.TabIndex = 74
        '
        'lblRalt
        '
        Me.lblRalt.AutoSize = True
        Me.lblRalt.Location = New System.Drawing.Point(33, 63)
        Me.lblRalt.Name = "lblRalt"
        Me.lblRalt.Size = New System.Drawing.Size(78, 19)
        Me.lblRalt.TabIndex = 73
        Me.lblRalt.Text = "Radar Alt"
        '
        'pnlSystemGreen
        '
        Me.pnlSystemGreen.BackgroundImage = CType(resources.GetObject("pnlSystemGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlSystemGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSystemGreen.Location = New System.Drawing.Point(823, 560)
        Me.pnlSystemGreen.Name = "pnlSystemGreen"
        Me.pnlSystemGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlSystemGreen.TabIndex = 464
        '
        'btnSaveDtcSys
        '
        Me.btnSaveDtcSys.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcSys.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcSys.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcSys.Location = New System.Drawing.Point(705, 552)
        Me.btnSaveDtcSys.Name = "btnSaveDtcSys"
        Me.btnSaveDtcSys.Size = New System.Drawing.Size(112, 30)
        Me.btnSaveDtcSys.TabIndex = 459
        Me.btnSaveDtcSys.Text = "Save DTC"
        Me.btnSaveDtcSys.UseVisualStyleBackColor = False
        '
        'grpLaser
        '
        Me.grpLaser.BackColor = System.Drawing.Color.Transparent
        Me.grpLaser.Controls.Add(Me.mxtLaserLST)
        Me.grpLaser.Controls.Add(Me.lblLaserLST)
        Me.grpLaser.Controls.Add(Me.mxtLaserCode)
        Me.grpLaser.Controls.Add(Me.lblLaserCode)
        Me.grpLaser.Controls.Add(Me.mxtLaser)
        Me.grpLaser.Controls.Add(Me.lblLaser)
        Me.grpLaser.ForeColor = System.Drawing.Color.White
        Me.grpLaser.Location = New System.Drawing.Point(387, 390)
        Me.grpLaser.Name = "grpLaser"
        Me.grpLaser.Size = New System.Drawing.Size(280, 125)
        Me.grpLaser.TabIndex = 452
        Me.grpLaser.TabStop = False
        Me.grpLaser.Text = "Laser"
        '
        'mxtLaserLST
        '
        Me.mxtLaserLST.Location = New System.Drawing.Point(139, 89)
        Me.mxtLaserLST.Mask = "0000"
        Me.mxtLaserLST.Name = "mxtLaserLST"
        Me.mxtLaserLST.Size = New System.Drawing.Size(44, 26)
        Me.mxtLaserLST.TabIndex = 75
        '
        'lblLaserLST
        '
        Me.lblLaserLST.AutoSize = True
        Me.lblLaserLST.Location = New System.Drawing.Point(39, 92)
        Me.lblLaserLST.Name = "lblLaserLST"
        Me.lblLaserLST.Size = New System.Drawing.Size(87, 19)
        Me.lblLaserLST.TabIndex = 74
        Me.lblLaserLST.Text = "Laser LST"
        '
        'mxtLaserCode
        '
        Me.mxtLaserCode.Location = New System.Drawing.Point(139, 57)
        Me.mxtLaserCode.Mask = "0000"
        Me.mxtLaserCode.Name = "mxtLaserCode"
        Me.mxtLaserCode.Size = New System.Drawing.Size(44, 26)
        Me.mxtLaserCode.TabIndex = 73
        '
        'lblLaserCode
        '
        Me.lblLaserCode.AutoSize = True
        Me.lblLaserCode.Location = New System.Drawing.Point(39, 60)
        Me.lblLaserCode.Name = "lblLaserCode"
        Me.lblLaserCode.Size = New System.Drawing.Size(89, 19)
        Me.lblLaserCode.TabIndex = 72
        Me.lblLaserCode.Text = "Laser TGP"
        '
        'mxtLaser
        '
        Me.mxtLaser.Location = New System.Drawing.Point(139, 25)
        Me.mxtLaser.Mask = "00"
        Me.mxtLaser.Name = "mxtLaser"
        Me.mxtLaser.Size = New System.Drawing.Size(30, 26)
        Me.mxtLaser.TabIndex = 71
        '
        'lblLaser
        '
        Me.lblLaser.AutoSize = True
        Me.lblLaser.Location = New System.Drawing.Point(39, 28)
        Me.lblLaser.Name = "lblLaser"
        Me.lblLaser.Size = New System.Drawing.Size(168, 19)
        Me.lblLaser.TabIndex = 7
        Me.lblLaser.Text = "Laser Time            sec"
        '
        'grpMiscPanel
        '
        Me.grpMiscPanel.BackColor = System.Drawing.Color.Transparent
        Me.grpMiscPanel.Controls.Add(Me.chbMasterArmIncl)
        Me.grpMiscPanel.Controls.Add(Me.cboMasterArm)
        Me.grpMiscPanel.Controls.Add(Me.lblMasterArm)
        Me.grpMiscPanel.ForeColor = System.Drawing.Color.White
        Me.grpMiscPanel.Location = New System.Drawing.Point(387, 284)
        Me.grpMiscPanel.Name = "grpMiscPanel"
        Me.grpMiscPanel.Size = New System.Drawing.Size(280, 100)
        Me.grpMiscPanel.TabIndex = 451
        Me.grpMiscPanel.TabStop = False
        Me.grpMiscPanel.Text = "Misc Panel"
        '
        'chbMasterArmIncl
        '
        Me.chbMasterArmIncl.AutoSize = True
        Me.chbMasterArmIncl.Location = New System.Drawing.Point(21, 25)
        Me.chbMasterArmIncl.Name = "chbMasterArmIncl"
        Me.chbMasterArmIncl.Size = New System.Drawing.Size(140, 23)
        Me.chbMasterArmIncl.TabIndex = 75
        Me.chbMasterArmIncl.Text = "Include in DTC"
        Me.chbMasterArmIncl.UseVisualStyleBackColor = True
        '
        'cboMasterArm
        '
        Me.cboMasterArm.FormattingEnabled = True
        Me.cboMasterArm.Items.AddRange(New Object() {"ARM", "OFF", "SIM"})
        Me.cboMasterArm.Location = New System.Drawing.Point(139, 60)
        Me.cboMasterArm.Name = "cboMasterArm"
        Me.cboMasterArm.Size = New System.Drawing.Size(68, 27)
        Me.cboMasterArm.TabIndex = 74
        '
        'lblMasterArm
        '
        Me.lblMasterArm.AutoSize = True
        Me.lblMasterArm.Location = New System.Drawing.Point(17, 63)
        Me.lblMasterArm.Name = "lblMasterArm"
        Me.lblMasterArm.Size = New System.Drawing.Size(94, 19)
        Me.lblMasterArm.TabIndex = 73
        Me.lblMasterArm.Text = "Master Arm"
        '
        'grpQuickSystem
        '
        Me.grpQuickSystem.BackColor = System.Drawing.Color.Transparent
        Me.grpQuickSystem.Controls.Add(Me.btnTakeOff)
        Me.grpQuickSystem.Controls.Add(Me.btnTaxi)
        Me.grpQuickSystem.Controls.Add(Me.btnRamp)
        Me.grpQuickSystem.ForeColor = System.Drawing.Color.White
        Me.grpQuickSystem.Location = New System.Drawing.Point(56, 527)
        Me.grpQuickSystem.Name = "grpQuickSystem"
        Me.grpQuickSystem.Size = New System.Drawing.Size(280, 65)
        Me.grpQuickSystem.TabIndex = 450
        Me.grpQuickSystem.TabStop = False
        Me.grpQuickSystem.Text = "Quick Settings"
        '
        'btnTakeOff
        '
        Me.btnTakeOff.BackColor = System.Drawing.Color.Silver
        Me.btnTakeOff.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTakeOff.ForeColor = System.Drawing.Color.Black
        Me.btnTakeOff.Location = New System.Drawing.Point(183, 25)
        Me.btnTakeOff.Name = "btnTakeOff"
        Me.btnTakeOff.Size = New System.Drawing.Size(80, 30)
        Me.btnTakeOff.TabIndex = 31
        Me.btnTakeOff.Text = "TakeOff"
        Me.btnTakeOff.UseVisualStyleBackColor = False
        '
        'btnTaxi
        '
        Me.btnTaxi.BackColor = System.Drawing.Color.Silver
        Me.btnTaxi.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTaxi.ForeColor = System.Drawing.Color.Black
        Me.btnTaxi.Location = New System.Drawing.Point(100, 25)
        Me.btnTaxi.Name = "btnTaxi"
        Me.btnTaxi.Size = New System.Drawing.Size(80, 30)
        Me.btnTaxi.TabIndex = 30
        Me.btnTaxi.Text = "Taxi"
        Me.btnTaxi.UseVisualStyleBackColor = False
        '
        'btnRamp
        '
        Me.btnRamp.BackColor = System.Drawing.Color.Silver
        Me.btnRamp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRamp.ForeColor = System.Drawing.Color.Black
        Me.btnRamp.Location = New System.Drawing.Point(15, 25)
        Me.btnRamp.Name = "btnRamp"
        Me.btnRamp.Size = New System.Drawing.Size(80, 30)
        Me.btnRamp.TabIndex = 29
        Me.btnRamp.Text = "Ramp"
        Me.btnRamp.UseVisualStyleBackColor = False
        '
        'grpBackup_SYS
        '
        Me.grpBackup_SYS.BackColor = System.Drawing.Color.Transparent
        Me.grpBackup_SYS.Controls.Add(Me.btnSystems_Load)
        Me.grpBackup_SYS.Controls.Add(Me.btnSystems_Save)
        Me.grpBackup_SYS.ForeColor = System.Drawing.Color.White
        Me.grpBackup_SYS.Location = New System.Drawing.Point(387, 527)
        Me.grpBackup_SYS.Name = "grpBackup_SYS"
        Me.grpBackup_SYS.Size = New System.Drawing.Size(198, 65)
        Me.grpBackup_SYS.TabIndex = 449
        Me.grpBackup_SYS.TabStop = False
        Me.grpBackup_SYS.Text = "Backup Preferences"
        '
        'btnSystems_Load
        '
        Me.btnSystems_Load.BackColor = System.Drawing.Color.Silver
        Me.btnSystems_Load.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSystems_Load.ForeColor = System.Drawing.Color.Black
        Me.btnSystems_Load.Location = New System.Drawing.Point(17, 25)
        Me.btnSystems_Load.Name = "btnSystems_Load"
        Me.btnSystems_Load.Size = New System.Drawing.Size(69, 30)
        Me.btnSystems_Load.TabIndex = 28
        Me.btnSystems_Load.Text = "Load"
        Me.btnSystems_Load.UseVisualStyleBackColor = False
        '
        'btnSystems_Save
        '
        Me.btnSystems_Save.BackColor = System.Drawing.Color.Silver
        Me.btnSystems_Save.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSystems_Save.ForeColor = System.Drawing.Color.Black
        Me.btnSystems_Save.Location = New System.Drawing.Point(107, 25)
        Me.btnSystems_Save.Name = "btnSystems_Save"
        Me.btnSystems_Save.Size = New System.Drawing.Size(76, 30)
        Me.btnSystems_Save.TabIndex = 29
        Me.btnSystems_Save.Text = "Backup"
        Me.btnSystems_Save.UseVisualStyleBackColor = False
        '
        'lblCallsignSys
        '
        Me.lblCallsignSys.AutoSize = True
        Me.lblCallsignSys.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignSys.ForeColor = System.Drawing.Color.White
        Me.lblCallsignSys.Location = New System.Drawing.Point(402, 13)
        Me.lblCallsignSys.Name = "lblCallsignSys"
        Me.lblCallsignSys.Size = New System.Drawing.Size(179, 19)
        Me.lblCallsignSys.TabIndex = 448
        Me.lblCallsignSys.Text = "No Callsign file loaded"
        '
        'grpWingSpans
        '
        Me.grpWingSpans.BackColor = System.Drawing.Color.Transparent
        Me.grpWingSpans.Controls.Add(Me.lblValEF2000)
        Me.grpWingSpans.Controls.Add(Me.lblValA10)
        Me.grpWingSpans.Controls.Add(Me.lblValF4)
        Me.grpWingSpans.Controls.Add(Me.lblValF5)
        Me.grpWingSpans.Controls.Add(Me.lblValF14)
        Me.grpWingSpans.Controls.Add(Me.lblValF15)
        Me.grpWingSpans.Controls.Add(Me.lblValF16)
        Me.grpWingSpans.Controls.Add(Me.lblValF18)
        Me.grpWingSpans.Controls.Add(Me.lblValM2000)
        Me.grpWingSpans.Controls.Add(Me.lblNameEF2000)
        Me.grpWingSpans.Controls.Add(Me.lblValTornado)
        Me.grpWingSpans.Controls.Add(Me.lblNameTornado)
        Me.grpWingSpans.Controls.Add(Me.lblNameM2000)
        Me.grpWingSpans.Controls.Add(Me.lblNameF18)
        Me.grpWingSpans.Controls.Add(Me.lblNameF16)
        Me.grpWingSpans.Controls.Add(Me.lblNameF15)
        Me.grpWingSpans.Controls.Add(Me.lblNameF14)
        Me.grpWingSpans.Controls.Add(Me.lblNameF5)
        Me.grpWingSpans.Controls.Add(Me.lblNameF4)
        Me.grpWingSpans.Controls.Add(Me.lblNameA10)
        Me.grpWingSpans.Controls.Add(Me.lblValSU27)
        Me.grpWingSpans.Controls.Add(Me.lblValSU25)
        Me.grpWingSpans.Controls.Add(Me.lblValSU17)
        Me.grpWingSpans.Controls.Add(Me.lblvalMig31)
        Me.grpWingSpans.Controls.Add(Me.lblValMig29)
        Me.grpWingSpans.Controls.Add(Me.lblValMig27)
        Me.grpWingSpans.Controls.Add(Me.lblValMig25)
        Me.grpWingSpans.Controls.Add(Me.lblValMig23)
        Me.grpWingSpans.Controls.Add(Me.lblValMig21)
        Me.grpWingSpans.Controls.Add(Me.lblValMig17)
        Me.grpWingSpans.Controls.Add(Me.lblNameSU27)
        Me.grpWingSpans.Controls.Add(Me.lblNameSU25)
        Me.grpWingSpans.Controls.Add(Me.lblNameSU17)
        Me.grpWingSpans.Controls.Add(Me.lblNameMig31)
        Me.grpWingSpans.Controls.Add(Me.lblNameMig29)
        Me.grpWingSpans.Controls.Add(Me.lblNameMig27)
        Me.grpWingSpans.Controls.Add(Me.lblNameMig25)
        Me.grpWingSpans.Controls.Add(Me.lblNameMig23)
        Me.grpWingSpans.Controls.Add(Me.lblNameMig21)
        Me.grpWingSpans.Controls.Add(Me.lblNameMig17)
        Me.grpWingSpans.ForeColor = System.Drawing.Color.White
        Me.grpWingSpans.Location = New System.Drawing.Point(705, 49)
        Me.grpWingSpans.Name = "grpWingSpans"
        Me.grpWingSpans.Size = New System.Drawing.Size(220, 173)
        Me.grpWingSpans.TabIndex = 30
        Me.grpWingSpans.TabStop = False
        Me.grpWingSpans.Text = "WingSpans"
        '
        'lblValEF2000
        '
        Me.lblValEF2000.AutoSize = True
        Me.lblValEF2000.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValEF2000.Location = New System.Drawing.Point(181, 38)
        Me.lblValEF2000.Name = "lblValEF2000"
        Me.lblValEF2000.Size = New System.Drawing.Size(19, 14)
        Me.lblValEF2000.TabIndex = 41
        Me.lblValEF2000.Text = "35"
        '
        'lblValA10
        '
        Me.lblValA10.AutoSize = True
        Me.lblValA10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValA10.Location = New System.Drawing.Point(181, 24)
        Me.lblValA10.Name = "lblValA10"
        Me.lblValA10.Size = New System.Drawing.Size(19, 14)
        Me.lblValA10.TabIndex = 40
        Me.lblValA10.Text = "58"
        '
        'lblValF4
        '
        Me.lblValF4.AutoSize = True
        Me.lblValF4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValF4.Location = New System.Drawing.Point(181, 52)
        Me.lblValF4.Name = "lblValF4"
        Me.lblValF4.Size = New System.Drawing.Size(19, 14)
        Me.lblValF4.TabIndex = 39
        Me.lblValF4.Text = "38"
        '
        'lblValF5
        '
        Me.lblValF5.AutoSize = True
        Me.lblValF5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValF5.Location = New System.Drawing.Point(181, 66)
        Me.lblValF5.Name = "lblValF5"
        Me.lblValF5.Size = New System.Drawing.Size(19, 14)
        Me.lblValF5.TabIndex = 38
        Me.lblValF5.Text = "27"
        '
        'lblValF14
        '
        Me.lblValF14.AutoSize = True
        Me.lblValF14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValF14.Location = New System.Drawing.Point(181, 80)
        Me.lblValF14.Name = "lblValF14"
        Me.lblValF14.Size = New System.Drawing.Size(19, 14)
        Me.lblValF14.TabIndex = 37
        Me.lblValF14.Text = "64"
        '
        'lblValF15
        '
        Me.lblValF15.AutoSize = True
        Me.lblValF15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValF15.Location = New System.Drawing.Point(181, 94)
        Me.lblValF15.Name = "lblValF15"
        Me.lblValF15.Size = New System.Drawing.Size(19, 14)
        Me.lblValF15.TabIndex = 36
        Me.lblValF15.Text = "43"
        '
        'lblValF16
        '
        Me.lblValF16.AutoSize = True
        Me.lblValF16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValF16.Location = New System.Drawing.Point(181, 108)
        Me.lblValF16.Name = "lblValF16"
        Me.lblValF16.Size = New System.Drawing.Size(19, 14)
        Me.lblValF16.TabIndex = 35
        Me.lblValF16.Text = "32"
        '
        'lblValF18
        '
        Me.lblValF18.AutoSize = True
        Me.lblValF18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValF18.Location = New System.Drawing.Point(181, 122)
        Me.lblValF18.Name = "lblValF18"
        Me.lblValF18.Size = New System.Drawing.Size(19, 14)
        Me.lblValF18.TabIndex = 34
        Me.lblValF18.Text = "37"
        '
        'lblValM2000
        '
        Me.lblValM2000.AutoSize = True
        Me.lblValM2000.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValM2000.Location = New System.Drawing.Point(181, 136)
        Me.lblValM2000.Name = "lblValM2000"
        Me.lblValM2000.Size = New System.Drawing.Size(19, 14)
        Me.lblValM2000.TabIndex = 33
        Me.lblValM2000.Text = "30"
        '
        'lblNameEF2000
        '
        Me.lblNameEF2000.AutoSize = True
        Me.lblNameEF2000.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameEF2000.Location = New System.Drawing.Point(122, 38)
        Me.lblNameEF2000.Name = "lblNameEF2000"
        Me.lblNameEF2000.Size = New System.Drawing.Size(43, 14)
        Me.lblNameEF2000.TabIndex = 32
        Me.lblNameEF2000.Text = "EF2000"
        '
        'lblValTornado
        '
        Me.lblValTornado.AutoSize = True
        Me.lblValTornado.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValTornado.Location = New System.Drawing.Point(181, 150)
        Me.lblValTornado.Name = "lblValTornado"
        Me.lblValTornado.Size = New System.Drawing.Size(19, 14)
        Me.lblValTornado.TabIndex = 31
        Me.lblValTornado.Text = "46"
        '
        'lblNameTornado
        '
        Me.lblNameTornado.AutoSize = True
        Me.lblNameTornado.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameTornado.Location = New System.Drawing.Point(122, 150)
        Me.lblNameTornado.Name = "lblNameTornado"
        Me.lblNameTornado.Size = New System.Drawing.Size(52, 14)
        Me.lblNameTornado.TabIndex = 30
        Me.lblNameTornado.Text = "Tornado"
        '
        'lblNameM2000
        '
        Me.lblNameM2000.AutoSize = True
        Me.lblNameM2000.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameM2000.Location = New System.Drawing.Point(122, 136)
        Me.lblNameM2000.Name = "lblNameM2000"
        Me.lblNameM2000.Size = New System.Drawing.Size(41, 14)
        Me.lblNameM2000.TabIndex = 29
        Me.lblNameM2000.Text = "M2000"
        '
        'lblNameF18
        '
        Me.lblNameF18.AutoSize = True
        Me.lblNameF18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameF18.Location = New System.Drawing.Point(122, 122)
        Me.lblNameF18.Name = "lblNameF18"
        Me.lblNameF18.Size = New System.Drawing.Size(29, 14)
        Me.lblNameF18.TabIndex = 28
        Me.lblNameF18.Text = "F-18"
        '
        'lblNameF16
        '
        Me.lblNameF16.AutoSize = True
        Me.lblNameF16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameF16.Location = New System.Drawing.Point(122, 108)
        Me.lblNameF16.Name = "lblNameF16"
        Me.lblNameF16.Size = New System.Drawing.Size(29, 14)
        Me.lblNameF16.TabIndex = 27
        Me.lblNameF16.Text = "F-16"
        '
        'lblNameF15
        '
        Me.lblNameF15.AutoSize = True
        Me.lblNameF15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameF15.Location = New System.Drawing.Point(122, 94)
        Me.lblNameF15.Name = "lblNameF15"
        Me.lblNameF15.Size = New System.Drawing.Size(29, 14)
        Me.lblNameF15.TabIndex = 26
        Me.lblNameF15.Text = "F-15"
        '
        'lblNameF14
        '
        Me.lblNameF14.AutoSize = True
        Me.lblNameF14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameF14.Location = New System.Drawing.Point(122, 80)
        Me.lblNameF14.Name = "lblNameF14"
        Me.lblNameF14.Size = New System.Drawing.Size(29, 14)
        Me.lblNameF14.TabIndex = 25
        Me.lblNameF14.Text = "F-14"
        '
        'lblNameF5
        '
        Me.lblNameF5.AutoSize = True
        Me.lblNameF5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameF5.Location = New System.Drawing.Point(122, 66)
        Me.lblNameF5.Name = "lblNameF5"
        Me.lblNameF5.Size = New System.Drawing.Size(23, 14)
        Me.lblNameF5.TabIndex = 24
        Me.lblNameF5.Text = "F-5"
        '
        'lblNameF4
        '
        Me.lblNameF4.AutoSize = True
        Me.lblNameF4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameF4.Location = New System.Drawing.Point(122, 52)
        Me.lblNameF4.Name = "lblNameF4"
        Me.lblNameF4.Size = New System.Drawing.Size(23, 14)
        Me.lblNameF4.TabIndex = 23
        Me.lblNameF4.Text = "F-4"
        '
        'lblNameA10
        '
        Me.lblNameA10.AutoSize = True
        Me.lblNameA10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameA10.Location = New System.Drawing.Point(122, 24)
        Me.lblNameA10.Name = "lblNameA10"
        Me.lblNameA10.Size = New System.Drawing.Size(31, 14)
        Me.lblNameA10.TabIndex = 22
        Me.lblNameA10.Text = "A-10"
        '
        'lblValSU27
        '
        Me.lblValSU27.AutoSize = True
        Me.lblValSU27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValSU27.Location = New System.Drawing.Point(60, 150)
        Me.lblValSU27.Name = "lblValSU27"
        Me.lblValSU27.Size = New System.Drawing.Size(19, 14)
        Me.lblValSU27.TabIndex = 21
        Me.lblValSU27.Text = "48"
        '
        'lblValSU25
        '
        Me.lblValSU25.AutoSize = True
        Me.lblValSU25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValSU25.Location = New System.Drawing.Point(60, 136)
        Me.lblValSU25.Name = "lblValSU25"
        Me.lblValSU25.Size = New System.Drawing.Size(19, 14)
        Me.lblValSU25.TabIndex = 20
        Me.lblValSU25.Text = "47"
        '
        'lblValSU17
        '
        Me.lblValSU17.AutoSize = True
        Me.lblValSU17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValSU17.Location = New System.Drawing.Point(60, 122)
        Me.lblValSU17.Name = "lblValSU17"
        Me.lblValSU17.Size = New System.Drawing.Size(19, 14)
        Me.lblValSU17.TabIndex = 19
        Me.lblValSU17.Text = "44"
        '
        'lblvalMig31
        '
        Me.lblvalMig31.AutoSize = True
        Me.lblvalMig31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblvalMig31.Location = New System.Drawing.Point(60, 108)
        Me.lblvalMig31.Name = "lblvalMig31"
        Me.lblvalMig31.Size = New System.Drawing.Size(19, 14)
        Me.lblvalMig31.TabIndex = 18
        Me.lblvalMig31.Text = "49"
        '
        'lblValMig29
        '
        Me.lblValMig29.AutoSize = True
        Me.lblValMig29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValMig29.Location = New System.Drawing.Point(60, 94)
        Me.lblValMig29.Name = "lblValMig29"
        Me.lblValMig29.Size = New System.Drawing.Size(19, 14)
        Me.lblValMig29.TabIndex = 17
        Me.lblValMig29.Text = "36"
        '
        'lblValMig27
        '
        Me.lblValMig27.AutoSize = True
        Me.lblValMig27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValMig27.Location = New System.Drawing.Point(60, 80)
        Me.lblValMig27.Name = "lblValMig27"
        Me.lblValMig27.Size = New System.Drawing.Size(19, 14)
        Me.lblValMig27.TabIndex = 16
        Me.lblValMig27.Text = "45"
        '
        'lblValMig25
        '
        Me.lblValMig25.AutoSize = True
        Me.lblValMig25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValMig25.Location = New System.Drawing.Point(60, 66)
        Me.lblValMig25.Name = "lblValMig25"
        Me.lblValMig25.Size = New System.Drawing.Size(19, 14)
        Me.lblValMig25.TabIndex = 15
        Me.lblValMig25.Text = "45"
        '
        'lblValMig23
        '
        Me.lblValMig23.AutoSize = True
        Me.lblValMig23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValMig23.Location = New System.Drawing.Point(60, 52)
        Me.lblValMig23.Name = "lblValMig23"
        Me.lblValMig23.Size = New System.Drawing.Size(19, 14)
        Me.lblValMig23.TabIndex = 14
        Me.lblValMig23.Text = "45"
        '
        'lblValMig21
        '
        Me.lblValMig21.AutoSize = True
        Me.lblValMig21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValMig21.Location = New System.Drawing.Point(60, 38)
        Me.lblValMig21.Name = "lblValMig21"
        Me.lblValMig21.Size = New System.Drawing.Size(19, 14)
        Me.lblValMig21.TabIndex = 13
        Me.lblValMig21.Text = "23"
        '
        'lblValMig17
        '
        Me.lblValMig17.AutoSize = True
        Me.lblValMig17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblValMig17.Location = New System.Drawing.Point(60, 24)
        Me.lblValMig17.Name = "lblValMig17"
        Me.lblValMig17.Size = New System.Drawing.Size(19, 14)
        Me.lblValMig17.TabIndex = 12
        Me.lblValMig17.Text = "36"
        '
        'lblNameSU27
        '
        Me.lblNameSU27.AutoSize = True
        Me.lblNameSU27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameSU27.Location = New System.Drawing.Point(14, 150)
        Me.lblNameSU27.Name = "lblNameSU27"
        Me.lblNameSU27.Size = New System.Drawing.Size(33, 14)
        Me.lblNameSU27.TabIndex = 10
        Me.lblNameSU27.Text = "SU27"
        '
        'lblNameSU25
        '
        Me.lblNameSU25.AutoSize = True
        Me.lblNameSU25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameSU25.Location = New System.Drawing.Point(14, 136)
        Me.lblNameSU25.Name = "lblNameSU25"
        Me.lblNameSU25.Size = New System.Drawing.Size(33, 14)
        Me.lblNameSU25.TabIndex = 9
        Me.lblNameSU25.Text = "SU25"
        '
        'lblNameSU17
        '
        Me.lblNameSU17.AutoSize = True
        Me.lblNameSU17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameSU17.Location = New System.Drawing.Point(14, 122)
        Me.lblNameSU17.Name = "lblNameSU17"
        Me.lblNameSU17.Size = New System.Drawing.Size(33, 14)
        Me.lblNameSU17.TabIndex = 8
        Me.lblNameSU17.Text = "SU17"
        '
        'lblNameMig31
        '
        Me.lblNameMig31.AutoSize = True
        Me.lblNameMig31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameMig31.Location = New System.Drawing.Point(14, 108)
        Me.lblNameMig31.Name = "lblNameMig31"
        Me.lblNameMig31.Size = New System.Drawing.Size(40, 14)
        Me.lblNameMig31.TabIndex = 7
        Me.lblNameMig31.Text = "MiG31"
        '
        'lblNameMig29
        '
        Me.lblNameMig29.AutoSize = True
        Me.lblNameMig29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameMig29.Location = New System.Drawing.Point(14, 94)
        Me.lblNameMig29.Name = "lblNameMig29"
        Me.lblNameMig29.Size = New System.Drawing.Size(40, 14)
        Me.lblNameMig29.TabIndex = 6
        Me.lblNameMig29.Text = "MiG29"
        '
        'lblNameMig27
        '
        Me.lblNameMig27.AutoSize = True
        Me.lblNameMig27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameMig27.Location = New System.Drawing.Point(14, 80)
        Me.lblNameMig27.Name = "lblNameMig27"
        Me.lblNameMig27.Size = New System.Drawing.Size(40, 14)
        Me.lblNameMig27.TabIndex = 5
        Me.lblNameMig27.Text = "MiG27"
        '
        'lblNameMig25
        '
        Me.lblNameMig25.AutoSize = True
        Me.lblNameMig25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameMig25.Location = New System.Drawing.Point(14, 66)
        Me.lblNameMig25.Name = "lblNameMig25"
        Me.lblNameMig25.Size = New System.Drawing.Size(40, 14)
        Me.lblNameMig25.TabIndex = 4
        Me.lblNameMig25.Text = "MiG25"
        '
        'lblNameMig23
        '
        Me.lblNameMig23.AutoSize = True
        Me.lblNameMig23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameMig23.Location = New System.Drawing.Point(14, 52)
        Me.lblNameMig23.Name = "lblNameMig23"
        Me.lblNameMig23.Size = New System.Drawing.Size(40, 14)
        Me.lblNameMig23.TabIndex = 3
        Me.lblNameMig23.Text = "MiG23"
        '
        'lblNameMig21
        '
        Me.lblNameMig21.AutoSize = True
        Me.lblNameMig21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameMig21.Location = New System.Drawing.Point(14, 38)
        Me.lblNameMig21.Name = "lblNameMig21"
        Me.lblNameMig21.Size = New System.Drawing.Size(40, 14)
        Me.lblNameMig21.TabIndex = 2
        Me.lblNameMig21.Text = "MiG21"
        '
        'lblNameMig17
        '
        Me.lblNameMig17.AutoSize = True
        Me.lblNameMig17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNameMig17.Location = New System.Drawing.Point(14, 24)
        Me.lblNameMig17.Name = "lblNameMig17"
        Me.lblNameMig17.Size = New System.Drawing.Size(40, 14)
        Me.lblNameMig17.TabIndex = 1
        Me.lblNameMig17.Text = "MiG17"
        '
        'grpViews
        '
        Me.grpViews.BackColor = System.Drawing.Color.Transparent
        Me.grpViews.Controls.Add(Me.chbViewsIncl)
        Me.grpViews.Controls.Add(Me.cboWideView)
        Me.grpViews.Controls.Add(Me.cboStartView)
        Me.grpViews.Controls.Add(Me.lblStartView)
        Me.grpViews.Controls.Add(Me.lblWideView)
        Me.grpViews.ForeColor = System.Drawing.Color.White
        Me.grpViews.Location = New System.Drawing.Point(56, 370)
        Me.grpViews.Name = "grpViews"
        Me.grpViews.Size = New System.Drawing.Size(277, 145)
        Me.grpViews.TabIndex = 3
        Me.grpViews.TabStop = False
        Me.grpViews.Text = "Views"
        '
        'chbViewsIncl
        '
        Me.chbViewsIncl.AutoSize = True
        Me.chbViewsIncl.Location = New System.Drawing.Point(21, 37)
        Me.chbViewsIncl.Name = "chbViewsIncl"
        Me.chbViewsIncl.Size = New System.Drawing.Size(140, 23)
        Me.chbViewsIncl.TabIndex = 76
        Me.chbViewsIncl.Text = "Include in DTC"
        Me.chbViewsIncl.UseVisualStyleBackColor = True
        '
        'cboWideView
        '
        Me.cboWideView.FormattingEnabled = True
        Me.cboWideView.Items.AddRange(New Object() {"OFF", "ON"})
        Me.cboWideView.Location = New System.Drawing.Point(156, 66)
        Me.cboWideView.Name = "cboWideView"
        Me.cboWideView.Size = New System.Drawing.Size(94, 27)
        Me.cboWideView.TabIndex = 11
        '
        'cboStartView
        '
        Me.cboStartView.FormattingEnabled = True
        Me.cboStartView.Items.AddRange(New Object() {"HUD", "2D Pit", "3D Pit", "Padlock", "HUD", "6", "7", "8", "Chase", "Outside"})
        Me.cboStartView.Location = New System.Drawing.Point(156, 107)
        Me.cboStartView.Name = "cboStartView"
        Me.cboStartView.Size = New System.Drawing.Size(94, 27)
        Me.cboStartView.TabIndex = 10
        '
        'lblStartView
        '
        Me.lblStartView.AutoSize = True
        Me.lblStartView.Location = New System.Drawing.Point(17, 109)
        Me.lblStartView.Name = "lblStartView"
        Me.lblStartView.Size = New System.Drawing.Size(86, 19)
        Me.lblStartView.TabIndex = 9
        Me.lblStartView.Text = "Start View"
        '
        'lblWideView
        '
        Me.lblWideView.AutoSize = True
        Me.lblWideView.Location = New System.Drawing.Point(17, 69)
        Me.lblWideView.Name = "lblWideView"
        Me.lblWideView.Size = New System.Drawing.Size(84, 19)
        Me.lblWideView.TabIndex = 8
        Me.lblWideView.Text = "WideView"
        '
        'grpICP
        '
        Me.grpICP.BackColor = System.Drawing.Color.Transparent
        Me.grpICP.Controls.Add(Me.mxtWingSpan)
        Me.grpICP.Controls.Add(Me.mxtBingo)
        Me.grpICP.Controls.Add(Me.mxtALOW_TF)
        Me.grpICP.Controls.Add(Me.cboMasterMode)
        Me.grpICP.Controls.Add(Me.mxtALOW_MSL)
        Me.grpICP.Controls.Add(Me.mxtALOW_AGL)
        Me.grpICP.Controls.Add(Me.lblBingo)
        Me.grpICP.Controls.Add(Me.lblWingSpan)
        Me.grpICP.Controls.Add(Me.lblALOW_TFadv)
        Me.grpICP.Controls.Add(Me.lblALOW_MSL)
        Me.grpICP.Controls.Add(Me.lblALOW_AGL)
        Me.grpICP.Controls.Add(Me.lblMasterMode)
        Me.grpICP.ForeColor = System.Drawing.Color.White
        Me.grpICP.Location = New System.Drawing.Point(387, 49)
        Me.grpICP.Name = "grpICP"
        Me.grpICP.Size = New System.Drawing.Size(280, 229)
        Me.grpICP.TabIndex = 1
        Me.grpICP.TabStop = False
        Me.grpICP.Text = "ICP"
        '
        'mxtWingSpan
        '
        Me.mxtWingSpan.Location = New System.Drawing.Point(139, 158)
        Me.mxtWingSpan.Mask = "00"
        Me.mxtWingSpan.Name = "mxtWingSpan"
        Me.mxtWingSpan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtWingSpan.Size = New System.Drawing.Size(27, 26)
        Me.mxtWingSpan.TabIndex = 18
        Me.mxtWingSpan.Text = "0"
        Me.mxtWingSpan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mxtBingo
        '
        Me.mxtBingo.Location = New System.Drawing.Point(139, 190)
        Me.mxtBingo.Mask = "0000"
        Me.mxtBingo.Name = "mxtBingo"
        Me.mxtBingo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtBingo.Size = New System.Drawing.Size(44, 26)
        Me.mxtBingo.TabIndex = 17
        Me.mxtBingo.Text = "0"
        Me.mxtBingo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mxtALOW_TF
        '
        Me.mxtALOW_TF.Location = New System.Drawing.Point(139, 126)
        Me.mxtALOW_TF.Mask = "00000"
        Me.mxtALOW_TF.Name = "mxtALOW_TF"
        Me.mxtALOW_TF.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtALOW_TF.Size = New System.Drawing.Size(52, 26)
        Me.mxtALOW_TF.TabIndex = 16
        Me.mxtALOW_TF.Text = "0"
        Me.mxtALOW_TF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboMasterMode
        '
        Me.cboMasterMode.FormattingEnabled = True
        Me.cboMasterMode.Items.AddRange(New Object() {"NAV", "A-G", "A-A"})
        Me.cboMasterMode.Location = New System.Drawing.Point(139, 30)
        Me.cboMasterMode.Name = "cboMasterMode"
        Me.cboMasterMode.Size = New System.Drawing.Size(62, 27)
        Me.cboMasterMode.TabIndex = 15
        '
        'mxtALOW_MSL
        '
        Me.mxtALOW_MSL.Location = New System.Drawing.Point(139, 94)
        Me.mxtALOW_MSL.Mask = "00000"
        Me.mxtALOW_MSL.Name = "mxtALOW_MSL"
        Me.mxtALOW_MSL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtALOW_MSL.Size = New System.Drawing.Size(52, 26)
        Me.mxtALOW_MSL.TabIndex = 14
        Me.mxtALOW_MSL.Text = "0"
        Me.mxtALOW_MSL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mxtALOW_AGL
        '
        Me.mxtALOW_AGL.Location = New System.Drawing.Point(139, 62)
        Me.mxtALOW_AGL.Mask = "00000"
        Me.mxtALOW_AGL.Name = "mxtALOW_AGL"
        Me.mxtALOW_AGL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtALOW_AGL.Size = New System.Drawing.Size(52, 26)
        Me.mxtALOW_AGL.TabIndex = 13
        Me.mxtALOW_AGL.Text = "0"
        Me.mxtALOW_AGL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBingo
        '
        Me.lblBingo.AutoSize = True
        Me.lblBingo.Location = New System.Drawing.Point(15, 193)
        Me.lblBingo.Name = "lblBingo"
        Me.lblBingo.Size = New System.Drawing.Size(211, 19)
        Me.lblBingo.TabIndex = 12
        Me.lblBingo.Text = "Bingo Fuel                        lbs"
        '
        'lblWingSpan
        '
        Me.lblWingSpan.AutoSize = True
        Me.lblWingSpan.Location = New System.Drawing.Point(15, 161)
        Me.lblWingSpan.Name = "lblWingSpan"
        Me.lblWingSpan.Size = New System.Drawing.Size(214, 19)
        Me.lblWingSpan.TabIndex = 11
        Me.lblWingSpan.Text = "Wingspan                         feet"
        '
        'lblALOW_TFadv
        '
        Me.lblALOW_TFadv.AutoSize = True
        Me.lblALOW_TFadv.Location = New System.Drawing.Point(15, 129)
        Me.lblALOW_TFadv.Name = "lblALOW_TFadv"
        Me.lblALOW_TFadv.Size = New System.Drawing.Size(213, 19)
        Me.lblALOW_TFadv.TabIndex = 10
        Me.lblALOW_TFadv.Text = "ALOW TFadv                   feet"
        '
        'lblALOW_MSL
        '
        Me.lblALOW_MSL.AutoSize = True
        Me.lblALOW_MSL.Location = New System.Drawing.Point(15, 97)
        Me.lblALOW_MSL.Name = "lblALOW_MSL"
        Me.lblALOW_MSL.Size = New System.Drawing.Size(215, 19)
        Me.lblALOW_MSL.TabIndex = 9
        Me.lblALOW_MSL.Text = "ALOW MSL                       feet"
        '
        'lblALOW_AGL
        '
        Me.lblALOW_AGL.AutoSize = True
        Me.lblALOW_AGL.Location = New System.Drawing.Point(15, 65)
        Me.lblALOW_AGL.Name = "lblALOW_AGL"
        Me.lblALOW_AGL.Size = New System.Drawing.Size(213, 19)
        Me.lblALOW_AGL.TabIndex = 8
        Me.lblALOW_AGL.Text = "ALOW AGL                       feet"
        '
        'lblMasterMode
        '
        Me.lblMasterMode.AutoSize = True
        Me.lblMasterMode.Location = New System.Drawing.Point(15, 33)
        Me.lblMasterMode.Name = "lblMasterMode"
        Me.lblMasterMode.Size = New System.Drawing.Size(102, 19)
        Me.lblMasterMode.TabIndex = 7
        Me.lblMasterMode.Text = "MasterMode"
        '
        'grpHUD
        '
        Me.grpHUD.BackColor = System.Drawing.Color.Transparent
        Me.grpHUD.Controls.Add(Me.chbHudIncl)
        Me.grpHUD.Controls.Add(Me.cboSymWheelPos)
        Me.grpHUD.Controls.Add(Me.cboColor)
        Me.grpHUD.Controls.Add(Me.cboDED)
        Me.grpHUD.Controls.Add(Me.lblDED)
        Me.grpHUD.Controls.Add(Me.cboAlt)
        Me.grpHUD.Controls.Add(Me.lblAlt)
        Me.grpHUD.Controls.Add(Me.txtBrightness)
        Me.grpHUD.Controls.Add(Me.cboVelocity)
        Me.grpHUD.Controls.Add(Me.cboFPM)
        Me.grpHUD.Controls.Add(Me.cboScales)
        Me.grpHUD.Controls.Add(Me.lblSymWheelPos)
        Me.grpHUD.Controls.Add(Me.lblVelocity)
        Me.grpHUD.Controls.Add(Me.lblFPM)
        Me.grpHUD.Controls.Add(Me.lblBrightness)
        Me.grpHUD.Controls.Add(Me.lblScales)
        Me.grpHUD.Controls.Add(Me.lblColor)
        Me.grpHUD.ForeColor = System.Drawing.Color.White
        Me.grpHUD.Location = New System.Drawing.Point(56, 46)
        Me.grpHUD.Name = "grpHUD"
        Me.grpHUD.Size = New System.Drawing.Size(277, 318)
        Me.grpHUD.TabIndex = 0
        Me.grpHUD.TabStop = False
        Me.grpHUD.Text = "HUD Panel"
        '
        'chbHudIncl
        '
        Me.chbHudIncl.AutoSize = True
        Me.chbHudIncl.Location = New System.Drawing.Point(21, 22)
        Me.chbHudIncl.Name = "chbHudIncl"
        Me.chbHudIncl.Size = New System.Drawing.Size(140, 23)
        Me.chbHudIncl.TabIndex = 76
        Me.chbHudIncl.Text = "Include in DTC"
        Me.chbHudIncl.UseVisualStyleBackColor = True
        '
        'cboSymWheelPos
        '
        Me.cboSymWheelPos.FormattingEnabled = True
        Me.cboSymWheelPos.Items.AddRange(New Object() {"On", "Off"})
        Me.cboSymWheelPos.Location = New System.Drawing.Point(156, 83)
        Me.cboSymWheelPos.Name = "cboSymWheelPos"
        Me.cboSymWheelPos.Size = New System.Drawing.Size(94, 27)
        Me.cboSymWheelPos.TabIndex = 17
        '
        'cboColor
        '
        Me.cboColor.AutoCompleteCustomSource.AddRange(New String() {"Green"})
        Me.cboColor.BackColor = System.Drawing.Color.White
        Me.cboColor.FormattingEnabled = True
        Me.cboColor.Location = New System.Drawing.Point(156, 281)
        Me.cboColor.Name = "cboColor"
        Me.cboColor.Size = New System.Drawing.Size(94, 27)
        Me.cboColor.TabIndex = 16
        Me.cboColor.Visible = False
        '
        'cboDED
        '
        Me.cboDED.FormattingEnabled = True
        Me.cboDED.Items.AddRange(New Object() {"DED", "PFL", "OFF"})
        Me.cboDED.Location = New System.Drawing.Point(156, 182)
        Me.cboDED.Name = "cboDED"
        Me.cboDED.Size = New System.Drawing.Size(94, 27)
        Me.cboDED.TabIndex = 9
        '
        'lblDED
        '
        Me.lblDED.AutoSize = True
        Me.lblDED.Location = New System.Drawing.Point(17, 185)
        Me.lblDED.Name = "lblDED"
        Me.lblDED.Size = New System.Drawing.Size(44, 19)
        Me.lblDED.TabIndex = 4
        Me.lblDED.Text = "DED"
        '
        'cboAlt
        '
        Me.cboAlt.FormattingEnabled = True
        Me.cboAlt.Items.AddRange(New Object() {"RADAR", "BARO", "AUTO"})
        Me.cboAlt.Location = New System.Drawing.Point(156, 248)
        Me.cboAlt.Name = "cboAlt"
        Me.cboAlt.Size = New System.Drawing.Size(94, 27)
        Me.cboAlt.TabIndex = 15
        '
        'lblAlt
        '
        Me.lblAlt.AutoSize = True
        Me.lblAlt.Location = New System.Drawing.Point(17, 251)
        Me.lblAlt.Name = "lblAlt"
        Me.lblAlt.Size = New System.Drawing.Size(67, 19)
        Me.lblAlt.TabIndex = 14
        Me.lblAlt.Text = "Altitude"
        '
        'txtBrightness
        '
        Me.txtBrightness.Enabled = False
        Me.txtBrightness.Location = New System.Drawing.Point(156, 51)
        Me.txtBrightness.Name = "txtBrightness"
        Me.txtBrightness.Size = New System.Drawing.Size(94, 26)
        Me.txtBrightness.TabIndex = 12
        '
        'cboVelocity
        '
        Me.cboVelocity.FormattingEnabled = True
        Me.cboVelocity.Items.AddRange(New Object() {"CAS", "TAS", "GND SPD"})
        Me.cboVelocity.Location = New System.Drawing.Point(156, 215)
        Me.cboVelocity.Name = "cboVelocity"
        Me.cboVelocity.Size = New System.Drawing.Size(94, 27)
        Me.cboVelocity.TabIndex = 10
        '
        'cboFPM
        '
        Me.cboFPM.FormattingEnabled = True
        Me.cboFPM.Items.AddRange(New Object() {"ATT/FPM", "FPM", "OFF"})
        Me.cboFPM.Location = New System.Drawing.Point(156, 149)
        Me.cboFPM.Name = "cboFPM"
        Me.cboFPM.Size = New System.Drawing.Size(94, 27)
        Me.cboFPM.TabIndex = 8
        '
        'cboScales
        '
        Me.cboScales.FormattingEnabled = True
        Me.cboScales.Items.AddRange(New Object() {"VV/VAH", "VAH", "OFF"})
        Me.cboScales.Location = New System.Drawing.Point(156, 116)
        Me.cboScales.Name = "cboScales"
        Me.cboScales.Size = New System.Drawing.Size(94, 27)
        Me.cboScales.TabIndex = 7
        '
        'lblSymWheelPos
        '
        Me.lblSymWheelPos.AutoSize = True
        Me.lblSymWheelPos.Location = New System.Drawing.Point(17, 86)
        Me.lblSymWheelPos.Name = "lblSymWheelPos"
        Me.lblSymWheelPos.Size = New System.Drawing.Size(120, 19)
        Me.lblSymWheelPos.TabIndex = 6
        Me.lblSymWheelPos.Text = "SymWheelPos"
        '
        'lblVelocity
        '
        Me.lblVelocity.AutoSize = True
        Me.lblVelocity.Location = New System.Drawing.Point(17, 218)
        Me.lblVelocity.Name = "lblVelocity"
        Me.lblVelocity.Size = New System.Drawing.Size(69, 19)
        Me.lblVelocity.TabIndex = 5
        Me.lblVelocity.Text = "Velocity"
        '
        'lblFPM
        '
        Me.lblFPM.AutoSize = True
        Me.lblFPM.Location = New System.Drawing.Point(17, 152)
        Me.lblFPM.Name = "lblFPM"
        Me.lblFPM.Size = New System.Drawing.Size(43, 19)
        Me.lblFPM.TabIndex = 3
        Me.lblFPM.Text = "FPM"
        '
        'lblBrightness
        '
        Me.lblBrightness.AutoSize = True
        Me.lblBrightness.Location = New System.Drawing.Point(17, 54)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(93, 19)
        Me.lblBrightness.TabIndex = 2
        Me.lblBrightness.Text = "Brightness"
        '
        'lblScales
        '
        Me.lblScales.AutoSize = True
        Me.lblScales.Location = New System.Drawing.Point(17, 118)
        Me.lblScales.Name = "lblScales"
        Me.lblScales.Size = New System.Drawing.Size(60, 19)
        Me.lblScales.TabIndex = 1
        Me.lblScales.Text = "Scales"
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Location = New System.Drawing.Point(17, 284)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(51, 19)
        Me.lblColor.TabIndex = 0
        Me.lblColor.Text = "Color"
        Me.lblColor.Visible = False
        '
        'pnlSystemRed
        '
        Me.pnlSystemRed.BackgroundImage = CType(resources.GetObject("pnlSystemRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlSystemRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSystemRed.Location = New System.Drawing.Point(823, 560)
        Me.pnlSystemRed.Name = "pnlSystemRed"
        Me.pnlSystemRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlSystemRed.TabIndex = 463
        '
        'tabWeapons
        '
        Me.tabWeapons.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabWeapons.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabWeapons.Controls.Add(Me.pnlWeaponRed)
        Me.tabWeapons.Controls.Add(Me.btnSaveDtcWpn)
        Me.tabWeapons.Controls.Add(Me.grpBackup_WPN)
        Me.tabWeapons.Controls.Add(Me.lblCallsignWPN)
        Me.tabWeapons.Controls.Add(Me.grpFCC_AGB_P2)
        Me.tabWeapons.Controls.Add(Me.grpFCC_AGB_P1)
        Me.tabWeapons.Controls.Add(Me.grpFCC_AGM)
        Me.tabWeapons.Controls.Add(Me.grpFCC_AIM)
        Me.tabWeapons.Controls.Add(Me.pnlWeaponGreen)
        Me.tabWeapons.Location = New System.Drawing.Point(4, 34)
        Me.tabWeapons.Name = "tabWeapons"
        Me.tabWeapons.Size = New System.Drawing.Size(1242, 637)
        Me.tabWeapons.TabIndex = 6
        Me.tabWeapons.Text = "WEAPONS"
        '
        'pnlWeaponRed
        '
        Me.pnlWeaponRed.BackgroundImage = CType(resources.GetObject("pnlWeaponRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlWeaponRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlWeaponRed.Location = New System.Drawing.Point(846, 542)
        Me.pnlWeaponRed.Name = "pnlWeaponRed"
        Me.pnlWeaponRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlWeaponRed.TabIndex = 465
        '
        'btnSaveDtcWpn
        '
        Me.btnSaveDtcWpn.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcWpn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcWpn.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcWpn.Location = New System.Drawing.Point(728, 534)
        Me.btnSaveDtcWpn.Name = "btnSaveDtcWpn"
        Me.btnSaveDtcWpn.Size = New System.Drawing.Size(112, 30)
        Me.btnSaveDtcWpn.TabIndex = 460
        Me.btnSaveDtcWpn.Text = "Save DTC"
        Me.btnSaveDtcWpn.UseVisualStyleBackColor = False
        '
        'grpBackup_WPN
        '
        Me.grpBackup_WPN.BackColor = System.Drawing.Color.Transparent
        Me.grpBackup_WPN.Controls.Add(Me.btnWeapons_Load)
        Me.grpBackup_WPN.Controls.Add(Me.btnWeapons_Save)
        Me.grpBackup_WPN.ForeColor = System.Drawing.Color.White
        Me.grpBackup_WPN.Location = New System.Drawing.Point(711, 436)
        Me.grpBackup_WPN.Name = "grpBackup_WPN"
        Me.grpBackup_WPN.Size = New System.Drawing.Size(198, 65)
        Me.grpBackup_WPN.TabIndex = 449
        Me.grpBackup_WPN.TabStop = False
        Me.grpBackup_WPN.Text = "Backup Preferences"
        '
        'btnWeapons_Load
        '
        Me.btnWeapons_Load.BackColor = System.Drawing.Color.Silver
        Me.btnWeapons_Load.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWeapons_Load.ForeColor = System.Drawing.Color.Black
        Me.btnWeapons_Load.Location = New System.Drawing.Point(17, 25)
        Me.btnWeapons_Load.Name = "btnWeapons_Load"
        Me.btnWeapons_Load.Size = New System.Drawing.Size(69, 30)
        Me.btnWeapons_Load.TabIndex = 30
        Me.btnWeapons_Load.Text = "Load"
        Me.btnWeapons_Load.UseVisualStyleBackColor = False
        '
        'btnWeapons_Save
        '
        Me.btnWeapons_Save.BackColor = System.Drawing.Color.Silver
        Me.btnWeapons_Save.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWeapons_Save.ForeColor = System.Drawing.Color.Black
        Me.btnWeapons_Save.Location = New System.Drawing.Point(107, 25)
        Me.btnWeapons_Save.Name = "btnWeapons_Save"
        Me.btnWeapons_Save.Size = New System.Drawing.Size(76, 30)
        Me.btnWeapons_Save.TabIndex = 31
        Me.btnWeapons_Save.Text = "Backup"
        Me.btnWeapons_Save.UseVisualStyleBackColor = False
        '
        'lblCallsignWPN
        '
        Me.lblCallsignWPN.AutoSize = True
        Me.lblCallsignWPN.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignWPN.ForeColor = System.Drawing.Color.White
        Me.lblCallsignWPN.Location = New System.Drawing.Point(402, 13)
        Me.lblCallsignWPN.Name = "lblCallsignWPN"
        Me.lblCallsignWPN.Size = New System.Drawing.Size(179, 19)
        Me.lblCallsignWPN.TabIndex = 448
        Me.lblCallsignWPN.Text = "No Callsign file loaded"
        '
        'grpFCC_AGB_P2
        '
        Me.grpFCC_AGB_P2.BackColor = System.Drawing.Color.Transparent
        Me.grpFCC_AGB_P2.Controls.Add(Me.cboP2_SGL_PAIR)
        Me.grpFCC_AGB_P2.Controls.Add(Me.cboP2_Fuze)
        Me.grpFCC_AGB_P2.Controls.Add(Me.cboP2_SubMode)
        Me.grpFCC_AGB_P2.Controls.Add(Me.mxtP2_Angle)
        Me.grpFCC_AGB_P2.Controls.Add(Me.mxtP2_Pulse)
        Me.grpFCC_AGB_P2.Controls.Add(Me.mxtP2_Spacing)
        Me.grpFCC_AGB_P2.Controls.Add(Me.grpCluster_2)
        Me.grpFCC_AGB_P2.Controls.Add(Me.grpBombs_2)
        Me.grpFCC_AGB_P2.Controls.Add(Me.lblAngle_2)
        Me.grpFCC_AGB_P2.Controls.Add(Me.lblPulse_2)
        Me.grpFCC_AGB_P2.Controls.Add(Me.lblSpacing_2)
        Me.grpFCC_AGB_P2.Controls.Add(Me.lblSGL_PAIR_2)
        Me.grpFCC_AGB_P2.Controls.Add(Me.lblSubMode_2)
        Me.grpFCC_AGB_P2.Controls.Add(Me.lblFuze_2)
        Me.grpFCC_AGB_P2.ForeColor = System.Drawing.Color.White
        Me.grpFCC_AGB_P2.Location = New System.Drawing.Point(374, 196)
        Me.grpFCC_AGB_P2.Name = "grpFCC_AGB_P2"
        Me.grpFCC_AGB_P2.Size = New System.Drawing.Size(300, 388)
        Me.grpFCC_AGB_P2.TabIndex = 4
        Me.grpFCC_AGB_P2.TabStop = False
        Me.grpFCC_AGB_P2.Text = "A-G Bombs Profile 2"
        '
        'cboP2_SGL_PAIR
        '
        Me.cboP2_SGL_PAIR.FormattingEnabled = True
        Me.cboP2_SGL_PAIR.Items.AddRange(New Object() {"SGL", "PAIR"})
        Me.cboP2_SGL_PAIR.Location = New System.Drawing.Point(176, 87)
        Me.cboP2_SGL_PAIR.Name = "cboP2_SGL_PAIR"
        Me.cboP2_SGL_PAIR.Size = New System.Drawing.Size(72, 27)
        Me.cboP2_SGL_PAIR.TabIndex = 25
        '
        'cboP2_Fuze
        '
        Me.cboP2_Fuze.FormattingEnabled = True
        Me.cboP2_Fuze.Items.AddRange(New Object() {"NSTL", "NOSE", "TAIL"})
        Me.cboP2_Fuze.Location = New System.Drawing.Point(176, 56)
        Me.cboP2_Fuze.Name = "cboP2_Fuze"
        Me.cboP2_Fuze.Size = New System.Drawing.Size(72, 27)
        Me.cboP2_Fuze.TabIndex = 24
        '
        'cboP2_SubMode
        '
        Me.cboP2_SubMode.FormattingEnabled = True
        Me.cboP2_SubMode.Items.AddRange(New Object() {"CCRP", "CCIP", "DTOS", "LADD"})
        Me.cboP2_SubMode.Location = New System.Drawing.Point(176, 25)
        Me.cboP2_SubMode.Name = "cboP2_SubMode"
        Me.cboP2_SubMode.Size = New System.Drawing.Size(72, 27)
        Me.cboP2_SubMode.TabIndex = 23
        '
        'mxtP2_Angle
        '
        Me.mxtP2_Angle.Location = New System.Drawing.Point(176, 180)
        Me.mxtP2_Angle.Mask = "00"
        Me.mxtP2_Angle.Name = "mxtP2_Angle"
        Me.mxtP2_Angle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtP2_Angle.Size = New System.Drawing.Size(28, 26)
        Me.mxtP2_Angle.TabIndex = 22
        '
        'mxtP2_Pulse
        '
        Me.mxtP2_Pulse.Location = New System.Drawing.Point(176, 149)
        Me.mxtP2_Pulse.Mask = "00"
        Me.mxtP2_Pulse.Name = "mxtP2_Pulse"
        Me.mxtP2_Pulse.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtP2_Pulse.Size = New System.Drawing.Size(28, 26)
        Me.mxtP2_Pulse.TabIndex = 21
        '
        'mxtP2_Spacing
        '
        Me.mxtP2_Spacing.Location = New System.Drawing.Point(176, 118)
        Me.mxtP2_Spacing.Mask = "000"
        Me.mxtP2_Spacing.Name = "mxtP2_Spacing"
        Me.mxtP2_Spacing.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mxtP2_Spacing.Size = New System.Drawing.Size(37, 26)
        Me.mxtP2_Spacing.TabIndex = 20
        '
        'grpCluster_2
        '
        Me.grpCluster_2.Controls.Add(Me.mxtP2_C2_BA)
        Me.grpCluster_2.Controls.Add(Me.mxtP2_C2_AD)
        Me.grpCluster_2.Controls.Add(Me.lblC2_AD_2)
        Me.grpCluster_2.Controls.Add(Me.lblC2_BA_2)
        Me.grpCluster_2.ForeColor = System.Drawing.Color.White
        Me.grpCluster_2.Location = New System.Drawing.Point(18, 296)
        Me.grpCluster_2.Name = "grpCluster_2"
        Me.grpCluster_2.Size = New System.Drawing.Size(260, 83)
        Me.grpCluster_2.TabIndex = 18
        Me.grpCluster_2.TabStop = False
        Me.grpCluster_2.Text = "Cluster"
        '
        'mxtP2_C2_BA
        '
        Me.mxtP2_C2_BA.Location = New System.Drawing.Point(158, 50)
        Me.mxtP2_C2_BA.Mask = "0000"
        Me.mxtP2_C2_BA.Name = "mxtP2_C2_BA"
        Me.mxtP2_C2_BA.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtP2_C2_BA.Size = New System.Drawing.Size(51, 26)
        Me.mxtP2_C2_BA.TabIndex = 26
        Me.mxtP2_C2_BA.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtP2_C2_AD
        '
        Me.mxtP2_C2_AD.Location = New System.Drawing.Point(158, 19)
        Me.mxtP2_C2_AD.Mask = "00.00"
        Me.mxtP2_C2_AD.Name = "mxtP2_C2_AD"
        Me.mxtP2_C2_AD.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtP2_C2_AD.Size = New System.Drawing.Size(51, 26)
        Me.mxtP2_C2_AD.TabIndex = 25
        Me.mxtP2_C2_AD.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblC2_AD_2
        '
        Me.lblC2_AD_2.AutoSize = True
        Me.lblC2_AD_2.Location = New System.Drawing.Point(6, 22)
        Me.lblC2_AD_2.Name = "lblC2_AD_2"
        Me.lblC2_AD_2.Size = New System.Drawing.Size(238, 19)
        Me.lblC2_AD_2.TabIndex = 15
        Me.lblC2_AD_2.Text = "C2 Arming Delay                   sec"
        '
        'lblC2_BA_2
        '
        Me.lblC2_BA_2.AutoSize = True
        Me.lblC2_BA_2.Location = New System.Drawing.Point(6, 53)
        Me.lblC2_BA_2.Name = "lblC2_BA_2"
        Me.lblC2_BA_2.Size = New System.Drawing.Size(239, 19)
        Me.lblC2_BA_2.TabIndex = 16
        Me.lblC2_BA_2.Text = "C2 Burst Alt                            feet"
        '
        'grpBombs_2
        '
        Me.grpBombs_2.Controls.Add(Me.mxtP2_C1_AD2)
        Me.grpBombs_2.Controls.Add(Me.mxtP2_C1_AD1)
        Me.grpBombs_2.Controls.Add(Me.lblC1_AD1_2)
        Me.grpBombs_2.Controls.Add(Me.lblC1_AD2_2)
        Me.grpBombs_2.ForeColor = System.Drawing.Color.White
        Me.grpBombs_2.Location = New System.Drawing.Point(18, 208)
        Me.grpBombs_2.Name = "grpBombs_2"
        Me.grpBombs_2.Size = New System.Drawing.Size(260, 86)
        Me.grpBombs_2.TabIndex = 17
        Me.grpBombs_2.TabStop = False
        Me.grpBombs_2.Text = "Bombs"
        '
        'mxtP2_C1_AD2
        '
        Me.mxtP2_C1_AD2.Location = New System.Drawing.Point(158, 50)
        Me.mxtP2_C1_AD2.Mask = "00.00"
        Me.mxtP2_C1_AD2.Name = "mxtP2_C1_AD2"
        Me.mxtP2_C1_AD2.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtP2_C1_AD2.Size = New System.Drawing.Size(51, 26)
        Me.mxtP2_C1_AD2.TabIndex = 24
        Me.mxtP2_C1_AD2.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtP2_C1_AD1
        '
        Me.mxtP2_C1_AD1.Location = New System.Drawing.Point(158, 19)
        Me.mxtP2_C1_AD1.Mask = "00.00"
        Me.mxtP2_C1_AD1.Name = "mxtP2_C1_AD1"
        Me.mxtP2_C1_AD1.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtP2_C1_AD1.Size = New System.Drawing.Size(51, 26)
        Me.mxtP2_C1_AD1.TabIndex = 23
        Me.mxtP2_C1_AD1.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblC1_AD1_2
        '
        Me.lblC1_AD1_2.AutoSize = True
        Me.lblC1_AD1_2.Location = New System.Drawing.Point(6, 22)
        Me.lblC1_AD1_2.Name = "lblC1_AD1_2"
        Me.lblC1_AD1_2.Size = New System.Drawing.Size(239, 19)
        Me.lblC1_AD1_2.TabIndex = 14
    End Sub

End Class
