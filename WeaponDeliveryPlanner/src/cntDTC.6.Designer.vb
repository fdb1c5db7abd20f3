Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTA: Data la procedura Designer è necessaria per
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.btnSaveDtcTgt.Size = New System.Drawing.Size(246, 50)
		Me.btnSaveDtcTgt.TabIndex = 455
		Me.btnSaveDtcTgt.Text = "Save DTC"
		Me.btnSaveDtcTgt.UseVisualStyleBackColor = False
		Me.btnTgtTE.BackColor = System.Drawing.Color.Silver
		Me.btnTgtTE.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnTgtTE.ForeColor = System.Drawing.Color.Black
		Me.btnTgtTE.Location = New System.Drawing.Point(11, 117)
		Me.btnTgtTE.Name = "btnTgtTE"
		Me.btnTgtTE.Size = New System.Drawing.Size(95, 30)
		Me.btnTgtTE.TabIndex = 445
		Me.btnTgtTE.Text = "Mission"
		Me.btnTgtTE.UseVisualStyleBackColor = False
		Me.lblTgtCallsignName.BackColor = System.Drawing.Color.Transparent
		Me.lblTgtCallsignName.ForeColor = System.Drawing.Color.White
		Me.lblTgtCallsignName.Location = New System.Drawing.Point(11, 86)
		Me.lblTgtCallsignName.Name = "lblTgtCallsignName"
		Me.lblTgtCallsignName.Size = New System.Drawing.Size(200, 19)
		Me.lblTgtCallsignName.TabIndex = 447
		Me.lblTgtCallsignName.Text = "No Callsign file loaded"
		Me.lblTgtMissionName.BackColor = System.Drawing.Color.Transparent
		Me.lblTgtMissionName.ForeColor = System.Drawing.Color.White
		Me.lblTgtMissionName.Location = New System.Drawing.Point(11, 150)
		Me.lblTgtMissionName.Name = "lblTgtMissionName"
		Me.lblTgtMissionName.Size = New System.Drawing.Size(200, 19)
		Me.lblTgtMissionName.TabIndex = 448
		Me.lblTgtMissionName.Text = "No Mission file loaded"
		Me.pnlTgtCallsignGreen.BackgroundImage = CType(resources.GetObject("pnlTgtCallsignGreen.BackgroundImage"), System.Drawing.Image)
		Me.pnlTgtCallsignGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pnlTgtCallsignGreen.Location = New System.Drawing.Point(112, 60)
		Me.pnlTgtCallsignGreen.Name = "pnlTgtCallsignGreen"
		Me.pnlTgtCallsignGreen.Size = New System.Drawing.Size(16, 16)
		Me.pnlTgtCallsignGreen.TabIndex = 462
		Me.pnlTgtCallsignRed.BackgroundImage = CType(resources.GetObject("pnlTgtCallsignRed.BackgroundImage"), System.Drawing.Image)
		Me.pnlTgtCallsignRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pnlTgtCallsignRed.Location = New System.Drawing.Point(112, 60)
		Me.pnlTgtCallsignRed.Name = "pnlTgtCallsignRed"
		Me.pnlTgtCallsignRed.Size = New System.Drawing.Size(16, 16)
		Me.pnlTgtCallsignRed.TabIndex = 461
		Me.pnlTgtMissionGreen.BackgroundImage = CType(resources.GetObject("pnlTgtMissionGreen.BackgroundImage"), System.Drawing.Image)
		Me.pnlTgtMissionGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pnlTgtMissionGreen.Location = New System.Drawing.Point(112, 124)
		Me.pnlTgtMissionGreen.Name = "pnlTgtMissionGreen"
		Me.pnlTgtMissionGreen.Size = New System.Drawing.Size(16, 16)
		Me.pnlTgtMissionGreen.TabIndex = 464
		Me.pnlTgtMissionRed.BackgroundImage = CType(resources.GetObject("pnlTgtMissionRed.BackgroundImage"), System.Drawing.Image)
		Me.pnlTgtMissionRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pnlTgtMissionRed.Location = New System.Drawing.Point(112, 124)
		Me.pnlTgtMissionRed.Name = "pnlTgtMissionRed"
		Me.pnlTgtMissionRed.Size = New System.Drawing.Size(16, 16)
		Me.pnlTgtMissionRed.TabIndex = 462
		Me.dgvTargets.AllowUserToAddRows = False
		Me.dgvTargets.AllowUserToDeleteRows = False
		Me.dgvTargets.AllowUserToResizeColumns = False
		Me.dgvTargets.AllowUserToResizeRows = False
		Me.dgvTargets.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dgvTargets.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TgtNr, Me.TgtNorth, Me.TgtEast, Me.TgtElv, Me.TgtAction, Me.TgtDMPI, Me.Column4})
		Me.dgvTargets.Location = New System.Drawing.Point(319, 15)
		Me.dgvTargets.Name = "dgvTargets"
		Me.dgvTargets.ReadOnly = True
		Me.dgvTargets.RowHeadersVisible = False
		Me.dgvTargets.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.dgvTargets.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dgvTargets.Size = New System.Drawing.Size(820, 601)
		Me.dgvTargets.TabIndex = 0
		Me.TgtNr.HeaderText = "Nr"
		Me.TgtNr.Name = "TgtNr"
		Me.TgtNr.ReadOnly = True
		Me.TgtNr.Width = 40
		Me.TgtNorth.HeaderText = "North"
		Me.TgtNorth.Name = "TgtNorth"
		Me.TgtNorth.ReadOnly = True
		Me.TgtEast.HeaderText = "East"
		Me.TgtEast.Name = "TgtEast"
		Me.TgtEast.ReadOnly = True
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
		Me.TgtElv.DefaultCellStyle = DataGridViewCellStyle1
		Me.TgtElv.HeaderText = "Elv"
		Me.TgtElv.Name = "TgtElv"
		Me.TgtElv.ReadOnly = True
		Me.TgtElv.Width = 60
		Me.TgtAction.HeaderText = "Action"
		Me.TgtAction.Name = "TgtAction"
		Me.TgtAction.ReadOnly = True
		Me.TgtDMPI.HeaderText = "DMPI"
		Me.TgtDMPI.Name = "TgtDMPI"
		Me.TgtDMPI.ReadOnly = True
		Me.TgtDMPI.Width = 400
		Me.Column4.HeaderText = ""
		Me.Column4.Name = "Column4"
		Me.Column4.ReadOnly = True
		Me.Column4.Width = 16
		Me.tabLines.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.tabLines.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.tabLines.Controls.Add(Me.grpLineControl)
		Me.tabLines.Controls.Add(Me.grpLinePoints)
		Me.tabLines.Controls.Add(Me.grpLine)
		Me.tabLines.Location = New System.Drawing.Point(4, 34)
		Me.tabLines.Name = "tabLines"
		Me.tabLines.Size = New System.Drawing.Size(1242, 637)
		Me.tabLines.TabIndex = 9
		Me.tabLines.Text = "Lines"
		Me.grpLineControl.Controls.Add(Me.btnCopyLineCtoM)
		Me.grpLineControl.Controls.Add(Me.btnLineInfo)
		Me.grpLineControl.Controls.Add(Me.btnCopyLineMtoC)
		Me.grpLineControl.Controls.Add(Me.btnClearLines)
		Me.grpLineControl.Controls.Add(Me.grpBackupLine)
		Me.grpLineControl.Controls.Add(Me.btnLineCampaign)
		Me.grpLineControl.Controls.Add(Me.btnSaveDtcLine)
		Me.grpLineControl.Controls.Add(Me.lblLineCamp_Te)
		Me.grpLineControl.Controls.Add(Me.pnlLineMissionGreen)
		Me.grpLineControl.Controls.Add(Me.pnlLineCallsignGreen)
		Me.grpLineControl.Controls.Add(Me.lblLineMissionName)
		Me.grpLineControl.Controls.Add(Me.pnlLineMissionRed)
		Me.grpLineControl.Controls.Add(Me.lblLineCallsignName)
		Me.grpLineControl.Controls.Add(Me.btnLineTE)
		Me.grpLineControl.Controls.Add(Me.pnlLineCallsignRed)
		Me.grpLineControl.Location = New System.Drawing.Point(20, 4)
		Me.grpLineControl.Name = "grpLineControl"
		Me.grpLineControl.Size = New System.Drawing.Size(266, 410)
		Me.grpLineControl.TabIndex = 484
		Me.grpLineControl.TabStop = False
		Me.btnCopyLineCtoM.BackColor = System.Drawing.Color.Silver
		Me.btnCopyLineCtoM.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCopyLineCtoM.ForeColor = System.Drawing.Color.Black
		Me.btnCopyLineCtoM.Location = New System.Drawing.Point(11, 208)
		Me.btnCopyLineCtoM.Name = "btnCopyLineCtoM"
		Me.btnCopyLineCtoM.Size = New System.Drawing.Size(245, 30)
		Me.btnCopyLineCtoM.TabIndex = 488
		Me.btnCopyLineCtoM.Text = "Copy Callsign.ini to Mission.ini"
		Me.btnCopyLineCtoM.UseVisualStyleBackColor = False
		Me.btnLineInfo.Location = New System.Drawing.Point(230, 55)
		Me.btnLineInfo.Name = "btnLineInfo"
		Me.btnLineInfo.Size = New System.Drawing.Size(26, 26)
		Me.btnLineInfo.TabIndex = 487
		Me.btnLineInfo.Text = "?"
		Me.btnLineInfo.UseVisualStyleBackColor = True
		Me.btnCopyLineMtoC.BackColor = System.Drawing.Color.Silver
		Me.btnCopyLineMtoC.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCopyLineMtoC.ForeColor = System.Drawing.Color.Black
		Me.btnCopyLineMtoC.Location = New System.Drawing.Point(11, 172)
		Me.btnCopyLineMtoC.Name = "btnCopyLineMtoC"
		Me.btnCopyLineMtoC.Size = New System.Drawing.Size(245, 30)
		Me.btnCopyLineMtoC.TabIndex = 486
		Me.btnCopyLineMtoC.Text = "Copy Mission.ini to Callsign.ini"
		Me.btnCopyLineMtoC.UseVisualStyleBackColor = False
		Me.btnClearLines.BackColor = System.Drawing.Color.Silver
		Me.btnClearLines.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnClearLines.ForeColor = System.Drawing.Color.Black
		Me.btnClearLines.Location = New System.Drawing.Point(11, 244)
		Me.btnClearLines.Name = "btnClearLines"
		Me.btnClearLines.Size = New System.Drawing.Size(245, 30)
		Me.btnClearLines.TabIndex = 483
		Me.btnClearLines.Text = "Clear All Lines"
		Me.btnClearLines.UseVisualStyleBackColor = False
		Me.grpBackupLine.BackColor = System.Drawing.Color.Transparent
		Me.grpBackupLine.Controls.Add(Me.btnLoad_Line)
		Me.grpBackupLine.Controls.Add(Me.btnSave_Line)
		Me.grpBackupLine.ForeColor = System.Drawing.Color.White
		Me.grpBackupLine.Location = New System.Drawing.Point(10, 338)
		Me.grpBackupLine.Name = "grpBackupLine"
		Me.grpBackupLine.Size = New System.Drawing.Size(245, 61)
		Me.grpBackupLine.TabIndex = 453
		Me.grpBackupLine.TabStop = False
		Me.grpBackupLine.Text = "Backup LINES"
		Me.btnLoad_Line.BackColor = System.Drawing.Color.Silver
		Me.btnLoad_Line.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnLoad_Line.ForeColor = System.Drawing.Color.Black
		Me.btnLoad_Line.Location = New System.Drawing.Point(19, 23)
		Me.btnLoad_Line.Name = "btnLoad_Line"
		Me.btnLoad_Line.Size = New System.Drawing.Size(95, 30)
		Me.btnLoad_Line.TabIndex = 450
		Me.btnLoad_Line.Text = "Load"
		Me.btnLoad_Line.UseVisualStyleBackColor = False
		Me.btnSave_Line.BackColor = System.Drawing.Color.Silver
		Me.btnSave_Line.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnSave_Line.ForeColor = System.Drawing.Color.Black
		Me.btnSave_Line.Location = New System.Drawing.Point(124, 23)
		Me.btnSave_Line.Name = "btnSave_Line"
		Me.btnSave_Line.Size = New System.Drawing.Size(95, 30)
		Me.btnSave_Line.TabIndex = 449
		Me.btnSave_Line.Text = "Backup"
		Me.btnSave_Line.UseVisualStyleBackColor = False
		Me.btnLineCampaign.BackColor = System.Drawing.Color.Silver
		Me.btnLineCampaign.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnLineCampaign.ForeColor = System.Drawing.Color.Black
		Me.btnLineCampaign.Location = New System.Drawing.Point(11, 53)
		Me.btnLineCampaign.Name = "btnLineCampaign"
		Me.btnLineCampaign.Size = New System.Drawing.Size(95, 30)
		Me.btnLineCampaign.TabIndex = 473
		Me.btnLineCampaign.Text = "Callsign"
		Me.btnLineCampaign.UseVisualStyleBackColor = False
		Me.btnSaveDtcLine.BackColor = System.Drawing.Color.Silver
		Me.btnSaveDtcLine.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnSaveDtcLine.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSaveDtcLine.ForeColor = System.Drawing.Color.Black
		Me.btnSaveDtcLine.Location = New System.Drawing.Point(11, 280)
		Me.btnSaveDtcLine.Name = "btnSaveDtcLine"
		Me.btnSaveDtcLine.Size = New System.Drawing.Size(245, 50)
		Me.btnSaveDtcLine.TabIndex = 481
		Me.btnSaveDtcLine.Text = "Save DTC"
		Me.btnSaveDtcLine.UseVisualStyleBackColor = False
		Me.lblLineCamp_Te.BackColor = System.Drawing.Color.Transparent
		Me.lblLineCamp_Te.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
		Me.lblLineCamp_Te.ForeColor = System.Drawing.Color.White
		Me.lblLineCamp_Te.Location = New System.Drawing.Point(11, 12)
		Me.lblLineCamp_Te.Name = "lblLineCamp_Te"
		Me.lblLineCamp_Te.Size = New System.Drawing.Size(250, 32)
		Me.lblLineCamp_Te.TabIndex = 482
		Me.lblLineCamp_Te.Text = "Campaign coordinates"
		Me.lblLineCamp_Te.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.pnlLineMissionGreen.BackgroundImage = CType(resources.GetObject("pnlLineMissionGreen.BackgroundImage"), System.Drawing.Image)
		Me.pnlLineMissionGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pnlLineMissionGreen.Location = New System.Drawing.Point(112, 124)
		Me.pnlLineMissionGreen.Name = "pnlLineMissionGreen"
		Me.pnlLineMissionGreen.Size = New System.Drawing.Size(16, 16)
		Me.pnlLineMissionGreen.TabIndex = 480
		Me.pnlLineCallsignGreen.BackgroundImage = CType(resources.GetObject("pnlLineCallsignGreen.BackgroundImage"), System.Drawing.Image)
		Me.pnlLineCallsignGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pnlLineCallsignGreen.Location = New System.Drawing.Point(112, 60)
		Me.pnlLineCallsignGreen.Name = "pnlLineCallsignGreen"
		Me.pnlLineCallsignGreen.Size = New System.Drawing.Size(16, 16)
		Me.pnlLineCallsignGreen.TabIndex = 479
		Me.lblLineMissionName.BackColor = System.Drawing.Color.Transparent
		Me.lblLineMissionName.ForeColor = System.Drawing.Color.White
		Me.lblLineMissionName.Location = New System.Drawing.Point(11, 150)
		Me.lblLineMissionName.Name = "lblLineMissionName"
		Me.lblLineMissionName.Size = New System.Drawing.Size(200, 19)
		Me.lblLineMissionName.TabIndex = 476
		Me.lblLineMissionName.Text = "No Mission file loaded"
		Me.pnlLineMissionRed.BackgroundImage = CType(resources.GetObject("pnlLineMissionRed.BackgroundImage"), System.Drawing.Image)
		Me.pnlLineMissionRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pnlLineMissionRed.Location = New System.Drawing.Point(112, 124)
		Me.pnlLineMissionRed.Name = "pnlLineMissionRed"
		Me.pnlLineMissionRed.Size = New System.Drawing.Size(16, 16)
		Me.pnlLineMissionRed.TabIndex = 478
		Me.lblLineCallsignName.BackColor = System.Drawing.Color.Transparent
		Me.lblLineCallsignName.ForeColor = System.Drawing.Color.White
		Me.lblLineCallsignName.Location = New System.Drawing.Point(11, 86)
		Me.lblLineCallsignName.Name = "lblLineCallsignName"
		Me.lblLineCallsignName.Size = New System.Drawing.Size(200, 19)
		Me.lblLineCallsignName.TabIndex = 475
		Me.lblLineCallsignName.Text = "No Callsign file loaded"
		Me.btnLineTE.BackColor = System.Drawing.Color.Silver
		Me.btnLineTE.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnLineTE.ForeColor = System.Drawing.Color.Black
		Me.btnLineTE.Location = New System.Drawing.Point(11, 117)
		Me.btnLineTE.Name = "btnLineTE"
		Me.btnLineTE.Size = New System.Drawing.Size(95, 30)
		Me.btnLineTE.TabIndex = 474
		Me.btnLineTE.Text = "Mission"
		Me.btnLineTE.UseVisualStyleBackColor = False
		Me.pnlLineCallsignRed.BackgroundImage = CType(resources.GetObject("pnlLineCallsignRed.BackgroundImage"), System.Drawing.Image)
		Me.pnlLineCallsignRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.pnlLineCallsignRed.Location = New System.Drawing.Point(112, 60)
		Me.pnlLineCallsignRed.Name = "pnlLineCallsignRed"
		Me.pnlLineCallsignRed.Size = New System.Drawing.Size(16, 16)
		Me.pnlLineCallsignRed.TabIndex = 477
		Me.grpLinePoints.BackColor = System.Drawing.Color.Transparent
		Me.grpLinePoints.Controls.Add(Me.grpLine2)
		Me.grpLinePoints.Controls.Add(Me.grpLine3)
		Me.grpLinePoints.Controls.Add(Me.grpLine1)
		Me.grpLinePoints.Controls.Add(Me.grpLine4)
		Me.grpLinePoints.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpLinePoints.ForeColor = System.Drawing.Color.White
		Me.grpLinePoints.Location = New System.Drawing.Point(298, 4)
		Me.grpLinePoints.Name = "grpLinePoints"
		Me.grpLinePoints.Size = New System.Drawing.Size(670, 611)
		Me.grpLinePoints.TabIndex = 483
		Me.grpLinePoints.TabStop = False
		Me.grpLine2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.grpLine2.Controls.Add(Me.btnChangeLine40)
		Me.grpLine2.Controls.Add(Me.btnChangeLine39)
		Me.grpLine2.Controls.Add(Me.lblL_7)
		Me.grpLine2.Controls.Add(Me.lblL_11)
		Me.grpLine2.Controls.Add(Me.btnChangeLine42)
		Me.grpLine2.Controls.Add(Me.btnChangeLine38)
		Me.grpLine2.Controls.Add(Me.btnChangeLine41)
		Me.grpLine2.Controls.Add(Me.lblLelv_10)
		Me.grpLine2.Controls.Add(Me.btnChangeLine37)
		Me.grpLine2.Controls.Add(Me.lblLelv_12)
		Me.grpLine2.Controls.Add(Me.lblL_8)
		Me.grpLine2.Controls.Add(Me.lblL_12)
		Me.grpLine2.Controls.Add(Me.lblLelv_9)
		Me.grpLine2.Controls.Add(Me.lblL_Elv_12)
		Me.grpLine2.Controls.Add(Me.lblL_9)
		Me.grpLine2.Controls.Add(Me.lblLelv_8)
		Me.grpLine2.Controls.Add(Me.lblLelv_11)
		Me.grpLine2.Controls.Add(Me.lblLine_N_12)
		Me.grpLine2.Controls.Add(Me.lblL_10)
		Me.grpLine2.Controls.Add(Me.lblL_Elv_11)
		Me.grpLine2.Controls.Add(Me.lblLelv_7)
		Me.grpLine2.Controls.Add(Me.lblL_Elv_7)
		Me.grpLine2.Controls.Add(Me.lblLine_E_10)
		Me.grpLine2.Controls.Add(Me.lblLe_12)
		Me.grpLine2.Controls.Add(Me.lblL_Elv_8)
		Me.grpLine2.Controls.Add(Me.lblLine_N_11)
		Me.grpLine2.Controls.Add(Me.lblLine_E_9)
		Me.grpLine2.Controls.Add(Me.lblL_Elv_9)
		Me.grpLine2.Controls.Add(Me.lblLine_E_8)
		Me.grpLine2.Controls.Add(Me.lblLine_E_12)
		Me.grpLine2.Controls.Add(Me.lblL_Elv_10)
		Me.grpLine2.Controls.Add(Me.lblLine_E_7)
		Me.grpLine2.Controls.Add(Me.lblLe_11)
		Me.grpLine2.Controls.Add(Me.lblLine_N_7)
		Me.grpLine2.Controls.Add(Me.lblLe_10)
		Me.grpLine2.Controls.Add(Me.lblLine_N_8)
		Me.grpLine2.Controls.Add(Me.lblLe_9)
		Me.grpLine2.Controls.Add(Me.lblLine_N_9)
		Me.grpLine2.Controls.Add(Me.lblLe_8)
		Me.grpLine2.Controls.Add(Me.lblLine_N_10)
		Me.grpLine2.Controls.Add(Me.lblLe_7)
		Me.grpLine2.Controls.Add(Me.lblLine_E_11)
		Me.grpLine2.ForeColor = System.Drawing.Color.White
		Me.grpLine2.Location = New System.Drawing.Point(9, 164)
		Me.grpLine2.Name = "grpLine2"
		Me.grpLine2.Size = New System.Drawing.Size(641, 142)
		Me.grpLine2.TabIndex = 440
		Me.grpLine2.TabStop = False
		Me.grpLine2.Text = "Line 2"
		Me.btnChangeLine40.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine40.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine40.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine40.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine40.Location = New System.Drawing.Point(555, 75)
		Me.btnChangeLine40.Name = "btnChangeLine40"
		Me.btnChangeLine40.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine40.TabIndex = 433
		Me.btnChangeLine40.Text = "Change 40"
		Me.btnChangeLine40.UseVisualStyleBackColor = False
		Me.btnChangeLine39.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine39.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine39.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine39.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine39.Location = New System.Drawing.Point(555, 56)
		Me.btnChangeLine39.Name = "btnChangeLine39"
		Me.btnChangeLine39.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine39.TabIndex = 432
		Me.btnChangeLine39.Text = "Change 39"
		Me.btnChangeLine39.UseVisualStyleBackColor = False
		Me.lblL_7.AutoSize = True
		Me.lblL_7.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_7.Location = New System.Drawing.Point(7, 21)
		Me.lblL_7.Name = "lblL_7"
		Me.lblL_7.Size = New System.Drawing.Size(108, 16)
		Me.lblL_7.TabIndex = 228
		Me.lblL_7.Text = "Line Point 37: N"
		Me.lblL_11.AutoSize = True
		Me.lblL_11.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_11.Location = New System.Drawing.Point(7, 96)
		Me.lblL_11.Name = "lblL_11"
		Me.lblL_11.Size = New System.Drawing.Size(108, 16)
		Me.lblL_11.TabIndex = 256
		Me.lblL_11.Text = "Line Point 41: N"
		Me.btnChangeLine42.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine42.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine42.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine42.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine42.Location = New System.Drawing.Point(555, 113)
		Me.btnChangeLine42.Name = "btnChangeLine42"
		Me.btnChangeLine42.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine42.TabIndex = 435
		Me.btnChangeLine42.Text = "Change 42"
		Me.btnChangeLine42.UseVisualStyleBackColor = False
		Me.btnChangeLine38.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine38.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine38.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine38.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine38.Location = New System.Drawing.Point(555, 37)
		Me.btnChangeLine38.Name = "btnChangeLine38"
		Me.btnChangeLine38.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine38.TabIndex = 431
		Me.btnChangeLine38.Text = "Change 38"
		Me.btnChangeLine38.UseVisualStyleBackColor = False
		Me.btnChangeLine41.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine41.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine41.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine41.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine41.Location = New System.Drawing.Point(555, 94)
		Me.btnChangeLine41.Name = "btnChangeLine41"
		Me.btnChangeLine41.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine41.TabIndex = 434
		Me.btnChangeLine41.Text = "Change 41"
		Me.btnChangeLine41.UseVisualStyleBackColor = False
		Me.lblLelv_10.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_10.Location = New System.Drawing.Point(328, 77)
		Me.lblLelv_10.Name = "lblLelv_10"
		Me.lblLelv_10.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_10.TabIndex = 428
		Me.lblLelv_10.Text = "Elv"
		Me.btnChangeLine37.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine37.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine37.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine37.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine37.Location = New System.Drawing.Point(555, 19)
		Me.btnChangeLine37.Name = "btnChangeLine37"
		Me.btnChangeLine37.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine37.TabIndex = 430
		Me.btnChangeLine37.Text = "Change 37"
		Me.btnChangeLine37.UseVisualStyleBackColor = False
		Me.lblLelv_12.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_12.Location = New System.Drawing.Point(328, 115)
		Me.lblLelv_12.Name = "lblLelv_12"
		Me.lblLelv_12.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_12.TabIndex = 430
		Me.lblLelv_12.Text = "Elv"
		Me.lblL_8.AutoSize = True
		Me.lblL_8.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_8.Location = New System.Drawing.Point(7, 40)
		Me.lblL_8.Name = "lblL_8"
		Me.lblL_8.Size = New System.Drawing.Size(108, 16)
		Me.lblL_8.TabIndex = 235
		Me.lblL_8.Text = "Line Point 38: N"
		Me.lblL_12.AutoSize = True
		Me.lblL_12.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_12.Location = New System.Drawing.Point(7, 115)
		Me.lblL_12.Name = "lblL_12"
		Me.lblL_12.Size = New System.Drawing.Size(108, 16)
		Me.lblL_12.TabIndex = 276
		Me.lblL_12.Text = "Line Point 42: N"
		Me.lblLelv_9.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_9.Location = New System.Drawing.Point(328, 59)
		Me.lblLelv_9.Name = "lblLelv_9"
		Me.lblLelv_9.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_9.TabIndex = 427
		Me.lblLelv_9.Text = "Elv"
		Me.lblL_Elv_12.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_12.Location = New System.Drawing.Point(355, 115)
		Me.lblL_Elv_12.Name = "lblL_Elv_12"
		Me.lblL_Elv_12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_12.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_12.TabIndex = 335
		Me.lblL_Elv_12.Text = "00.000"
		Me.lblL_Elv_12.Visible = False
		Me.lblL_9.AutoSize = True
		Me.lblL_9.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_9.Location = New System.Drawing.Point(7, 59)
		Me.lblL_9.Name = "lblL_9"
		Me.lblL_9.Size = New System.Drawing.Size(108, 16)
		Me.lblL_9.TabIndex = 242
		Me.lblL_9.Tag = " "
		Me.lblL_9.Text = "Line Point 39: N"
		Me.lblLelv_8.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_8.Location = New System.Drawing.Point(328, 40)
		Me.lblLelv_8.Name = "lblLelv_8"
		Me.lblLelv_8.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_8.TabIndex = 426
		Me.lblLelv_8.Text = "Elv"
		Me.lblLelv_11.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_11.Location = New System.Drawing.Point(328, 96)
		Me.lblLelv_11.Name = "lblLelv_11"
		Me.lblLelv_11.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_11.TabIndex = 429
		Me.lblLelv_11.Text = "Elv"
		Me.lblLine_N_12.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_N_12.Location = New System.Drawing.Point(125, 115)
		Me.lblLine_N_12.Name = "lblLine_N_12"
		Me.lblLine_N_12.Size = New System.Drawing.Size(80, 15)
		Me.lblLine_N_12.TabIndex = 358
		Me.lblLine_N_12.Text = "00,00.000"
		Me.lblLine_N_12.Visible = False
		Me.lblL_10.AutoSize = True
		Me.lblL_10.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_10.Location = New System.Drawing.Point(7, 77)
		Me.lblL_10.Name = "lblL_10"
		Me.lblL_10.Size = New System.Drawing.Size(108, 16)
		Me.lblL_10.TabIndex = 249
		Me.lblL_10.Text = "Line Point 40: N"
		Me.lblL_Elv_11.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_11.Location = New System.Drawing.Point(355, 96)
		Me.lblL_Elv_11.Name = "lblL_Elv_11"
		Me.lblL_Elv_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_11.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_11.TabIndex = 334
		Me.lblL_Elv_11.Text = "00.000"
		Me.lblL_Elv_11.Visible = False
		Me.lblLelv_7.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_7.Location = New System.Drawing.Point(328, 21)
		Me.lblLelv_7.Name = "lblLelv_7"
		Me.lblLelv_7.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_7.TabIndex = 425
		Me.lblLelv_7.Text = "Elv"
		Me.lblL_Elv_7.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_7.Location = New System.Drawing.Point(355, 21)
		Me.lblL_Elv_7.Name = "lblL_Elv_7"
		Me.lblL_Elv_7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_7.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_7.TabIndex = 330
		Me.lblL_Elv_7.Text = "00.000"
		Me.lblL_Elv_7.Visible = False
		Me.lblLine_E_10.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_E_10.Location = New System.Drawing.Point(235, 77)
		Me.lblLine_E_10.Name = "lblLine_E_10"
		Me.lblLine_E_10.Size = New System.Drawing.Size(88, 15)
		Me.lblLine_E_10.TabIndex = 404
		Me.lblLine_E_10.Text = "000,00.000"
		Me.lblLine_E_10.Visible = False
		Me.lblLe_12.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLe_12.Location = New System.Drawing.Point(208, 115)
		Me.lblLe_12.Name = "lblLe_12"
		Me.lblLe_12.Size = New System.Drawing.Size(28, 15)
		Me.lblLe_12.TabIndex = 382
		Me.lblLe_12.Text = "- E"
		Me.lblL_Elv_8.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_8.Location = New System.Drawing.Point(355, 40)
		Me.lblL_Elv_8.Name = "lblL_Elv_8"
		Me.lblL_Elv_8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_8.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_8.TabIndex = 331
		Me.lblL_Elv_8.Text = "00.000"
		Me.lblL_Elv_8.Visible = False
		Me.lblLine_N_11.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_N_11.Location = New System.Drawing.Point(124, 96)
		Me.lblLine_N_11.Name = "lblLine_N_11"
		Me.lblLine_N_11.Size = New System.Drawing.Size(80, 15)
		Me.lblLine_N_11.TabIndex = 357
		Me.lblLine_N_11.Text = "00,00.000"
		Me.lblLine_N_11.Visible = False
		Me.lblLine_E_9.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_E_9.Location = New System.Drawing.Point(235, 59)
		Me.lblLine_E_9.Name = "lblLine_E_9"
		Me.lblLine_E_9.Size = New System.Drawing.Size(88, 15)
		Me.lblLine_E_9.TabIndex = 403
		Me.lblLine_E_9.Text = "000,00.000"
		Me.lblLine_E_9.Visible = False
		Me.lblL_Elv_9.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_9.Location = New System.Drawing.Point(355, 59)
		Me.lblL_Elv_9.Name = "lblL_Elv_9"
		Me.lblL_Elv_9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_9.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_9.TabIndex = 332
		Me.lblL_Elv_9.Text = "00.000"
		Me.lblL_Elv_9.Visible = False
		Me.lblLine_E_8.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_E_8.Location = New System.Drawing.Point(235, 40)
		Me.lblLine_E_8.Name = "lblLine_E_8"
		Me.lblLine_E_8.Size = New System.Drawing.Size(88, 15)
		Me.lblLine_E_8.TabIndex = 402
		Me.lblLine_E_8.Text = "000,00.000"
		Me.lblLine_E_8.Visible = False
		Me.lblLine_E_12.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_E_12.Location = New System.Drawing.Point(235, 115)
		Me.lblLine_E_12.Name = "lblLine_E_12"
		Me.lblLine_E_12.Size = New System.Drawing.Size(88, 15)
		Me.lblLine_E_12.TabIndex = 406
		Me.lblLine_E_12.Text = "000,00.000"
		Me.lblLine_E_12.Visible = False
		Me.lblL_Elv_10.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_10.Location = New System.Drawing.Point(355, 77)
		Me.lblL_Elv_10.Name = "lblL_Elv_10"
		Me.lblL_Elv_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_10.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_10.TabIndex = 333
		Me.lblL_Elv_10.Text = "00.000"
		Me.lblL_Elv_10.Visible = False
		Me.lblLine_E_7.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_E_7.Location = New System.Drawing.Point(235, 21)
		Me.lblLine_E_7.Name = "lblLine_E_7"
		Me.lblLine_E_7.Size = New System.Drawing.Size(88, 15)
		Me.lblLine_E_7.TabIndex = 401
		Me.lblLine_E_7.Text = "000,00.000"
		Me.lblLine_E_7.Visible = False
		Me.lblLe_11.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLe_11.Location = New System.Drawing.Point(208, 96)
		Me.lblLe_11.Name = "lblLe_11"
		Me.lblLe_11.Size = New System.Drawing.Size(28, 15)
		Me.lblLe_11.TabIndex = 381
		Me.lblLe_11.Text = "- E"
		Me.lblLine_N_7.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_N_7.Location = New System.Drawing.Point(124, 21)
		Me.lblLine_N_7.Name = "lblLine_N_7"
		Me.lblLine_N_7.Size = New System.Drawing.Size(80, 15)
		Me.lblLine_N_7.TabIndex = 353
		Me.lblLine_N_7.Text = "00,00.000"
		Me.lblLine_N_7.Visible = False
		Me.lblLe_10.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLe_10.Location = New System.Drawing.Point(208, 77)
		Me.lblLe_10.Name = "lblLe_10"
		Me.lblLe_10.Size = New System.Drawing.Size(28, 15)
		Me.lblLe_10.TabIndex = 380
		Me.lblLe_10.Text = "- E"
		Me.lblLine_N_8.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_N_8.Location = New System.Drawing.Point(125, 40)
		Me.lblLine_N_8.Name = "lblLine_N_8"
		Me.lblLine_N_8.Size = New System.Drawing.Size(80, 15)
		Me.lblLine_N_8.TabIndex = 354
		Me.lblLine_N_8.Text = "00,00.000"
		Me.lblLine_N_8.Visible = False
		Me.lblLe_9.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLe_9.Location = New System.Drawing.Point(208, 59)
		Me.lblLe_9.Name = "lblLe_9"
		Me.lblLe_9.Size = New System.Drawing.Size(28, 15)
		Me.lblLe_9.TabIndex = 379
		Me.lblLe_9.Text = "- E"
		Me.lblLine_N_9.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_N_9.Location = New System.Drawing.Point(125, 59)
		Me.lblLine_N_9.Name = "lblLine_N_9"
		Me.lblLine_N_9.Size = New System.Drawing.Size(80, 15)
		Me.lblLine_N_9.TabIndex = 355
		Me.lblLine_N_9.Text = "00,00.000"
		Me.lblLine_N_9.Visible = False
		Me.lblLe_8.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLe_8.Location = New System.Drawing.Point(208, 40)
		Me.lblLe_8.Name = "lblLe_8"
		Me.lblLe_8.Size = New System.Drawing.Size(28, 15)
		Me.lblLe_8.TabIndex = 378
		Me.lblLe_8.Text = "- E"
		Me.lblLine_N_10.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_N_10.Location = New System.Drawing.Point(125, 77)
		Me.lblLine_N_10.Name = "lblLine_N_10"
		Me.lblLine_N_10.Size = New System.Drawing.Size(80, 15)
		Me.lblLine_N_10.TabIndex = 356
		Me.lblLine_N_10.Text = "00,00.000"
		Me.lblLine_N_10.Visible = False
		Me.lblLe_7.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLe_7.Location = New System.Drawing.Point(208, 21)
		Me.lblLe_7.Name = "lblLe_7"
		Me.lblLe_7.Size = New System.Drawing.Size(28, 15)
		Me.lblLe_7.TabIndex = 377
		Me.lblLe_7.Text = "- E"
		Me.lblLine_E_11.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_E_11.Location = New System.Drawing.Point(235, 96)
		Me.lblLine_E_11.Name = "lblLine_E_11"
		Me.lblLine_E_11.Size = New System.Drawing.Size(88, 15)
		Me.lblLine_E_11.TabIndex = 405
		Me.lblLine_E_11.Text = "000,00.000"
		Me.lblLine_E_11.Visible = False
		Me.grpLine3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.grpLine3.Controls.Add(Me.btnChangeLine45)
		Me.grpLine3.Controls.Add(Me.btnChangeLine44)
		Me.grpLine3.Controls.Add(Me.lblL_16)
		Me.grpLine3.Controls.Add(Me.lblL_17)
		Me.grpLine3.Controls.Add(Me.lblL_18)
		Me.grpLine3.Controls.Add(Me.btnChangeLine48)
		Me.grpLine3.Controls.Add(Me.lblLelv_18)
		Me.grpLine3.Controls.Add(Me.btnChangeLine43)
		Me.grpLine3.Controls.Add(Me.btnChangeLine47)
		Me.grpLine3.Controls.Add(Me.lblLelv_15)
		Me.grpLine3.Controls.Add(Me.lblL_Elv_18)
		Me.grpLine3.Controls.Add(Me.btnChangeLine46)
		Me.grpLine3.Controls.Add(Me.lblLelv_17)
		Me.grpLine3.Controls.Add(Me.lblLine_N_18)
		Me.grpLine3.Controls.Add(Me.lblL_13)
		Me.grpLine3.Controls.Add(Me.lblLelv_14)
		Me.grpLine3.Controls.Add(Me.lblL_Elv_17)
		Me.grpLine3.Controls.Add(Me.lblLe_18)
		Me.grpLine3.Controls.Add(Me.lblL_14)
		Me.grpLine3.Controls.Add(Me.lblLelv_13)
		Me.grpLine3.Controls.Add(Me.lblLelv_16)
		Me.grpLine3.Controls.Add(Me.lblLine_N_17)
		Me.grpLine3.Controls.Add(Me.lblL_15)
		Me.grpLine3.Controls.Add(Me.lblLine_E_18)
		Me.grpLine3.Controls.Add(Me.lblL_Elv_16)
		Me.grpLine3.Controls.Add(Me.lblL_Elv_13)
		Me.grpLine3.Controls.Add(Me.lblL_Elv_14)
		Me.grpLine3.Controls.Add(Me.lblLe_17)
		Me.grpLine3.Controls.Add(Me.lblL_Elv_15)
		Me.grpLine3.Controls.Add(Me.lblLine_N_13)
		Me.grpLine3.Controls.Add(Me.lblLine_N_16)
		Me.grpLine3.Controls.Add(Me.lblLine_N_14)
		Me.grpLine3.Controls.Add(Me.lblLine_N_15)
		Me.grpLine3.Controls.Add(Me.lblLine_E_17)
		Me.grpLine3.Controls.Add(Me.lblLine_E_15)
		Me.grpLine3.Controls.Add(Me.lblLine_E_14)
		Me.grpLine3.Controls.Add(Me.lblLe_13)
		Me.grpLine3.Controls.Add(Me.lblLe_16)
		Me.grpLine3.Controls.Add(Me.lblLine_E_13)
		Me.grpLine3.Controls.Add(Me.lblLe_14)
		Me.grpLine3.Controls.Add(Me.lblLe_15)
		Me.grpLine3.Controls.Add(Me.lblLine_E_16)
		Me.grpLine3.ForeColor = System.Drawing.Color.White
		Me.grpLine3.Location = New System.Drawing.Point(9, 312)
		Me.grpLine3.Name = "grpLine3"
		Me.grpLine3.Size = New System.Drawing.Size(641, 142)
		Me.grpLine3.TabIndex = 440
		Me.grpLine3.TabStop = False
		Me.grpLine3.Text = "Line 3"
		Me.btnChangeLine45.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine45.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine45.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine45.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine45.Location = New System.Drawing.Point(555, 57)
		Me.btnChangeLine45.Name = "btnChangeLine45"
		Me.btnChangeLine45.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine45.TabIndex = 438
		Me.btnChangeLine45.Text = "Change 45"
		Me.btnChangeLine45.UseVisualStyleBackColor = False
		Me.btnChangeLine44.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine44.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine44.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine44.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine44.Location = New System.Drawing.Point(555, 38)
		Me.btnChangeLine44.Name = "btnChangeLine44"
		Me.btnChangeLine44.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine44.TabIndex = 437
		Me.btnChangeLine44.Text = "Change 44"
		Me.btnChangeLine44.UseVisualStyleBackColor = False
		Me.lblL_16.AutoSize = True
		Me.lblL_16.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_16.Location = New System.Drawing.Point(7, 78)
		Me.lblL_16.Name = "lblL_16"
		Me.lblL_16.Size = New System.Drawing.Size(108, 16)
		Me.lblL_16.TabIndex = 274
		Me.lblL_16.Text = "Line Point 46: N"
		Me.lblL_17.AutoSize = True
		Me.lblL_17.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_17.Location = New System.Drawing.Point(7, 96)
		Me.lblL_17.Name = "lblL_17"
		Me.lblL_17.Size = New System.Drawing.Size(108, 16)
		Me.lblL_17.TabIndex = 275
		Me.lblL_17.Text = "Line Point 47: N"
		Me.lblL_18.AutoSize = True
		Me.lblL_18.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_18.Location = New System.Drawing.Point(7, 114)
		Me.lblL_18.Name = "lblL_18"
		Me.lblL_18.Size = New System.Drawing.Size(108, 16)
		Me.lblL_18.TabIndex = 277
		Me.lblL_18.Text = "Line Point 48: N"
		Me.btnChangeLine48.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine48.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine48.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine48.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine48.Location = New System.Drawing.Point(555, 112)
		Me.btnChangeLine48.Name = "btnChangeLine48"
		Me.btnChangeLine48.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine48.TabIndex = 441
		Me.btnChangeLine48.Text = "Change 48"
		Me.btnChangeLine48.UseVisualStyleBackColor = False
		Me.lblLelv_18.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_18.Location = New System.Drawing.Point(328, 114)
		Me.lblLelv_18.Name = "lblLelv_18"
		Me.lblLelv_18.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_18.TabIndex = 436
		Me.lblLelv_18.Text = "Elv"
		Me.btnChangeLine43.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine43.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine43.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine43.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine43.Location = New System.Drawing.Point(555, 19)
		Me.btnChangeLine43.Name = "btnChangeLine43"
		Me.btnChangeLine43.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine43.TabIndex = 436
		Me.btnChangeLine43.Text = "Change 43"
		Me.btnChangeLine43.UseVisualStyleBackColor = False
		Me.btnChangeLine47.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine47.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine47.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine47.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine47.Location = New System.Drawing.Point(555, 94)
		Me.btnChangeLine47.Name = "btnChangeLine47"
		Me.btnChangeLine47.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine47.TabIndex = 440
		Me.btnChangeLine47.Text = "Change 47"
		Me.btnChangeLine47.UseVisualStyleBackColor = False
		Me.lblLelv_15.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_15.Location = New System.Drawing.Point(328, 59)
		Me.lblLelv_15.Name = "lblLelv_15"
		Me.lblLelv_15.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_15.TabIndex = 433
		Me.lblLelv_15.Text = "Elv"
		Me.lblL_Elv_18.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_18.Location = New System.Drawing.Point(355, 114)
		Me.lblL_Elv_18.Name = "lblL_Elv_18"
		Me.lblL_Elv_18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_18.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_18.TabIndex = 341
		Me.lblL_Elv_18.Text = "00.000"
		Me.lblL_Elv_18.Visible = False
		Me.btnChangeLine46.BackColor = System.Drawing.Color.Silver
		Me.btnChangeLine46.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnChangeLine46.Font = New System.Drawing.Font("Arial", 8.142858!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnChangeLine46.ForeColor = System.Drawing.Color.Black
		Me.btnChangeLine46.Location = New System.Drawing.Point(555, 76)
		Me.btnChangeLine46.Name = "btnChangeLine46"
		Me.btnChangeLine46.Size = New System.Drawing.Size(80, 17)
		Me.btnChangeLine46.TabIndex = 439
		Me.btnChangeLine46.Text = "Change 46"
		Me.btnChangeLine46.UseVisualStyleBackColor = False
		Me.lblLelv_17.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_17.Location = New System.Drawing.Point(328, 96)
		Me.lblLelv_17.Name = "lblLelv_17"
		Me.lblLelv_17.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_17.TabIndex = 435
		Me.lblLelv_17.Text = "Elv"
		Me.lblLine_N_18.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_N_18.Location = New System.Drawing.Point(125, 114)
		Me.lblLine_N_18.Name = "lblLine_N_18"
		Me.lblLine_N_18.Size = New System.Drawing.Size(80, 15)
		Me.lblLine_N_18.TabIndex = 364
		Me.lblLine_N_18.Text = "00,00.000"
		Me.lblLine_N_18.Visible = False
		Me.lblL_13.AutoSize = True
		Me.lblL_13.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_13.Location = New System.Drawing.Point(7, 21)
		Me.lblL_13.Name = "lblL_13"
		Me.lblL_13.Size = New System.Drawing.Size(108, 16)
		Me.lblL_13.TabIndex = 271
		Me.lblL_13.Text = "Line Point 43: N"
		Me.lblLelv_14.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_14.Location = New System.Drawing.Point(328, 40)
		Me.lblLelv_14.Name = "lblLelv_14"
		Me.lblLelv_14.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_14.TabIndex = 432
		Me.lblLelv_14.Text = "Elv"
		Me.lblL_Elv_17.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_17.Location = New System.Drawing.Point(355, 96)
		Me.lblL_Elv_17.Name = "lblL_Elv_17"
		Me.lblL_Elv_17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_17.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_17.TabIndex = 340
		Me.lblL_Elv_17.Text = "00.000"
		Me.lblL_Elv_17.Visible = False
		Me.lblLe_18.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLe_18.Location = New System.Drawing.Point(208, 114)
		Me.lblLe_18.Name = "lblLe_18"
		Me.lblLe_18.Size = New System.Drawing.Size(28, 15)
		Me.lblLe_18.TabIndex = 388
		Me.lblLe_18.Text = "- E"
		Me.lblL_14.AutoSize = True
		Me.lblL_14.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_14.Location = New System.Drawing.Point(7, 40)
		Me.lblL_14.Name = "lblL_14"
		Me.lblL_14.Size = New System.Drawing.Size(108, 16)
		Me.lblL_14.TabIndex = 272
		Me.lblL_14.Text = "Line Point 44: N"
		Me.lblLelv_13.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_13.Location = New System.Drawing.Point(328, 21)
		Me.lblLelv_13.Name = "lblLelv_13"
		Me.lblLelv_13.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_13.TabIndex = 431
		Me.lblLelv_13.Text = "Elv"
		Me.lblLelv_16.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLelv_16.Location = New System.Drawing.Point(328, 78)
		Me.lblLelv_16.Name = "lblLelv_16"
		Me.lblLelv_16.Size = New System.Drawing.Size(29, 15)
		Me.lblLelv_16.TabIndex = 434
		Me.lblLelv_16.Text = "Elv"
		Me.lblLine_N_17.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_N_17.Location = New System.Drawing.Point(125, 96)
		Me.lblLine_N_17.Name = "lblLine_N_17"
		Me.lblLine_N_17.Size = New System.Drawing.Size(80, 15)
		Me.lblLine_N_17.TabIndex = 363
		Me.lblLine_N_17.Text = "00,00.000"
		Me.lblLine_N_17.Visible = False
		Me.lblL_15.AutoSize = True
		Me.lblL_15.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_15.Location = New System.Drawing.Point(7, 59)
		Me.lblL_15.Name = "lblL_15"
		Me.lblL_15.Size = New System.Drawing.Size(108, 16)
		Me.lblL_15.TabIndex = 273
		Me.lblL_15.Text = "Line Point 45: N"
		Me.lblLine_E_18.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine_E_18.Location = New System.Drawing.Point(235, 114)
		Me.lblLine_E_18.Name = "lblLine_E_18"
		Me.lblLine_E_18.Size = New System.Drawing.Size(88, 15)
		Me.lblLine_E_18.TabIndex = 412
		Me.lblLine_E_18.Text = "000,00.000"
		Me.lblLine_E_18.Visible = False
		Me.lblL_Elv_16.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_16.Location = New System.Drawing.Point(355, 78)
		Me.lblL_Elv_16.Name = "lblL_Elv_16"
		Me.lblL_Elv_16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.lblL_Elv_16.Size = New System.Drawing.Size(60, 15)
		Me.lblL_Elv_16.TabIndex = 339
		Me.lblL_Elv_16.Text = "00.000"
		Me.lblL_Elv_16.Visible = False
		Me.lblL_Elv_13.Font = New System.Drawing.Font("Arial", 9.857143!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblL_Elv_13.Location = New System.Drawing.Point(355, 21)
		Me.lblL_Elv_13.Name = "lblL_Elv_13"
		Me.lblL_Elv_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
	End Sub

End Class
