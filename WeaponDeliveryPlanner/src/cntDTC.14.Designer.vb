Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.cboAG3_Right.IntegralHeight = False
        Me.cboAG3_Right.Location = New System.Drawing.Point(156, 35)
        Me.cboAG3_Right.Name = "cboAG3_Right"
        Me.cboAG3_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboAG3_Right.TabIndex = 20
        Me.cboAG4_Right.DropDownHeight = 200
        Me.cboAG4_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG4_Right.FormattingEnabled = True
        Me.cboAG4_Right.IntegralHeight = False
        Me.cboAG4_Right.Location = New System.Drawing.Point(380, 35)
        Me.cboAG4_Right.Name = "cboAG4_Right"
        Me.cboAG4_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboAG4_Right.TabIndex = 27
        Me.chbAG_MFD3_Left.AutoSize = True
        Me.chbAG_MFD3_Left.Location = New System.Drawing.Point(70, 18)
        Me.chbAG_MFD3_Left.Name = "chbAG_MFD3_Left"
        Me.chbAG_MFD3_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD3_Left.TabIndex = 21
        Me.chbAG_MFD3_Left.UseVisualStyleBackColor = True
        Me.cboAG4_Center.DropDownHeight = 200
        Me.cboAG4_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG4_Center.FormattingEnabled = True
        Me.cboAG4_Center.IntegralHeight = False
        Me.cboAG4_Center.Location = New System.Drawing.Point(328, 35)
        Me.cboAG4_Center.Name = "cboAG4_Center"
        Me.cboAG4_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboAG4_Center.TabIndex = 26
        Me.chbAG_MFD3_Center.AutoSize = True
        Me.chbAG_MFD3_Center.Location = New System.Drawing.Point(119, 18)
        Me.chbAG_MFD3_Center.Name = "chbAG_MFD3_Center"
        Me.chbAG_MFD3_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD3_Center.TabIndex = 22
        Me.chbAG_MFD3_Center.UseVisualStyleBackColor = True
        Me.cboAG4_Left.DropDownHeight = 200
        Me.cboAG4_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG4_Left.FormattingEnabled = True
        Me.cboAG4_Left.IntegralHeight = False
        Me.cboAG4_Left.Location = New System.Drawing.Point(276, 35)
        Me.cboAG4_Left.Name = "cboAG4_Left"
        Me.cboAG4_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboAG4_Left.TabIndex = 25
        Me.chbAG_MFD3_Right.AutoSize = True
        Me.chbAG_MFD3_Right.Location = New System.Drawing.Point(171, 18)
        Me.chbAG_MFD3_Right.Name = "chbAG_MFD3_Right"
        Me.chbAG_MFD3_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD3_Right.TabIndex = 23
        Me.chbAG_MFD3_Right.UseVisualStyleBackColor = True
        Me.lblMFD1.AutoSize = True
        Me.lblMFD1.ForeColor = System.Drawing.Color.White
        Me.lblMFD1.Location = New System.Drawing.Point(117, 56)
        Me.lblMFD1.Name = "lblMFD1"
        Me.lblMFD1.Size = New System.Drawing.Size(57, 19)
        Me.lblMFD1.TabIndex = 10
        Me.lblMFD1.Text = "MFD 1"
        Me.btnClear.BackColor = System.Drawing.Color.Silver
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.ForeColor = System.Drawing.Color.Black
        Me.btnClear.Location = New System.Drawing.Point(988, 566)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(112, 30)
        Me.btnClear.TabIndex = 467
        Me.btnClear.Text = "Clear ALL"
        Me.btnClear.UseVisualStyleBackColor = False
        Me.btnSaveDtcMfd.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcMfd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcMfd.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcMfd.Location = New System.Drawing.Point(243, 563)
        Me.btnSaveDtcMfd.Name = "btnSaveDtcMfd"
        Me.btnSaveDtcMfd.Size = New System.Drawing.Size(112, 30)
        Me.btnSaveDtcMfd.TabIndex = 456
        Me.btnSaveDtcMfd.Text = "Save DTC"
        Me.btnSaveDtcMfd.UseVisualStyleBackColor = False
        Me.lblCallsignMFD.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignMFD.ForeColor = System.Drawing.Color.White
        Me.lblCallsignMFD.Location = New System.Drawing.Point(461, 13)
        Me.lblCallsignMFD.Name = "lblCallsignMFD"
        Me.lblCallsignMFD.Size = New System.Drawing.Size(200, 19)
        Me.lblCallsignMFD.TabIndex = 448
        Me.lblCallsignMFD.Text = "No Callsign file loaded"
        Me.lblCallsignMFD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.grpMSL.BackColor = System.Drawing.Color.Transparent
        Me.grpMSL.Controls.Add(Me.chbMSL_MFD2_Right)
        Me.grpMSL.Controls.Add(Me.chbMSL_MFD2_Center)
        Me.grpMSL.Controls.Add(Me.chbMSL_MFD2_Left)
        Me.grpMSL.Controls.Add(Me.cboMSL2_Right)
        Me.grpMSL.Controls.Add(Me.cboMSL2_Center)
        Me.grpMSL.Controls.Add(Me.cboMSL2_Left)
        Me.grpMSL.Controls.Add(Me.chbMSL_MFD1_Right)
        Me.grpMSL.Controls.Add(Me.chbMSL_MFD1_Center)
        Me.grpMSL.Controls.Add(Me.chbMSL_MFD1_Left)
        Me.grpMSL.Controls.Add(Me.cboMSL1_Right)
        Me.grpMSL.Controls.Add(Me.cboMSL1_Center)
        Me.grpMSL.Controls.Add(Me.cboMSL1_Left)
        Me.grpMSL.ForeColor = System.Drawing.Color.White
        Me.grpMSL.Location = New System.Drawing.Point(22, 300)
        Me.grpMSL.Name = "grpMSL"
        Me.grpMSL.Size = New System.Drawing.Size(490, 68)
        Me.grpMSL.TabIndex = 33
        Me.grpMSL.TabStop = False
        Me.grpMSL.Text = "MSL OVRD"
        Me.chbMSL_MFD2_Right.AutoSize = True
        Me.chbMSL_MFD2_Right.Location = New System.Drawing.Point(401, 18)
        Me.chbMSL_MFD2_Right.Name = "chbMSL_MFD2_Right"
        Me.chbMSL_MFD2_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD2_Right.TabIndex = 16
        Me.chbMSL_MFD2_Right.UseVisualStyleBackColor = True
        Me.chbMSL_MFD2_Center.AutoSize = True
        Me.chbMSL_MFD2_Center.Location = New System.Drawing.Point(348, 18)
        Me.chbMSL_MFD2_Center.Name = "chbMSL_MFD2_Center"
        Me.chbMSL_MFD2_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD2_Center.TabIndex = 15
        Me.chbMSL_MFD2_Center.UseVisualStyleBackColor = True
        Me.chbMSL_MFD2_Left.AutoSize = True
        Me.chbMSL_MFD2_Left.Location = New System.Drawing.Point(299, 18)
        Me.chbMSL_MFD2_Left.Name = "chbMSL_MFD2_Left"
        Me.chbMSL_MFD2_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD2_Left.TabIndex = 14
        Me.chbMSL_MFD2_Left.UseVisualStyleBackColor = True
        Me.cboMSL2_Right.DropDownHeight = 200
        Me.cboMSL2_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL2_Right.FormattingEnabled = True
        Me.cboMSL2_Right.IntegralHeight = False
        Me.cboMSL2_Right.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboMSL2_Right.Location = New System.Drawing.Point(385, 35)
        Me.cboMSL2_Right.Name = "cboMSL2_Right"
        Me.cboMSL2_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL2_Right.TabIndex = 13
        Me.cboMSL2_Center.DropDownHeight = 200
        Me.cboMSL2_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL2_Center.FormattingEnabled = True
        Me.cboMSL2_Center.IntegralHeight = False
        Me.cboMSL2_Center.Location = New System.Drawing.Point(333, 35)
        Me.cboMSL2_Center.Name = "cboMSL2_Center"
        Me.cboMSL2_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL2_Center.TabIndex = 12
        Me.cboMSL2_Left.DropDownHeight = 200
        Me.cboMSL2_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL2_Left.FormattingEnabled = True
        Me.cboMSL2_Left.IntegralHeight = False
        Me.cboMSL2_Left.Location = New System.Drawing.Point(281, 35)
        Me.cboMSL2_Left.Name = "cboMSL2_Left"
        Me.cboMSL2_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL2_Left.TabIndex = 11
        Me.chbMSL_MFD1_Right.AutoSize = True
        Me.chbMSL_MFD1_Right.Location = New System.Drawing.Point(168, 18)
        Me.chbMSL_MFD1_Right.Name = "chbMSL_MFD1_Right"
        Me.chbMSL_MFD1_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD1_Right.TabIndex = 9
        Me.chbMSL_MFD1_Right.UseVisualStyleBackColor = True
        Me.chbMSL_MFD1_Center.AutoSize = True
        Me.chbMSL_MFD1_Center.Location = New System.Drawing.Point(115, 18)
        Me.chbMSL_MFD1_Center.Name = "chbMSL_MFD1_Center"
        Me.chbMSL_MFD1_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD1_Center.TabIndex = 8
        Me.chbMSL_MFD1_Center.UseVisualStyleBackColor = True
        Me.chbMSL_MFD1_Left.AutoSize = True
        Me.chbMSL_MFD1_Left.Location = New System.Drawing.Point(65, 18)
        Me.chbMSL_MFD1_Left.Name = "chbMSL_MFD1_Left"
        Me.chbMSL_MFD1_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD1_Left.TabIndex = 7
        Me.chbMSL_MFD1_Left.UseVisualStyleBackColor = True
        Me.cboMSL1_Right.DropDownHeight = 200
        Me.cboMSL1_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL1_Right.FormattingEnabled = True
        Me.cboMSL1_Right.IntegralHeight = False
        Me.cboMSL1_Right.Location = New System.Drawing.Point(151, 35)
        Me.cboMSL1_Right.Name = "cboMSL1_Right"
        Me.cboMSL1_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL1_Right.TabIndex = 6
        Me.cboMSL1_Center.DropDownHeight = 200
        Me.cboMSL1_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL1_Center.FormattingEnabled = True
        Me.cboMSL1_Center.IntegralHeight = False
        Me.cboMSL1_Center.Location = New System.Drawing.Point(99, 35)
        Me.cboMSL1_Center.Name = "cboMSL1_Center"
        Me.cboMSL1_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL1_Center.TabIndex = 5
        Me.cboMSL1_Left.DropDownHeight = 200
        Me.cboMSL1_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL1_Left.FormattingEnabled = True
        Me.cboMSL1_Left.IntegralHeight = False
        Me.cboMSL1_Left.Location = New System.Drawing.Point(47, 35)
        Me.cboMSL1_Left.Name = "cboMSL1_Left"
        Me.cboMSL1_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL1_Left.TabIndex = 4
        Me.grpBackup_MFD.BackColor = System.Drawing.Color.Transparent
        Me.grpBackup_MFD.Controls.Add(Me.btnLoad_MFD)
        Me.grpBackup_MFD.Controls.Add(Me.btnSave_MFD)
        Me.grpBackup_MFD.ForeColor = System.Drawing.Color.White
        Me.grpBackup_MFD.Location = New System.Drawing.Point(27, 538)
        Me.grpBackup_MFD.Name = "grpBackup_MFD"
        Me.grpBackup_MFD.Size = New System.Drawing.Size(198, 68)
        Me.grpBackup_MFD.TabIndex = 449
        Me.grpBackup_MFD.TabStop = False
        Me.grpBackup_MFD.Text = "Backup Preferences"
        Me.btnLoad_MFD.BackColor = System.Drawing.Color.Silver
        Me.btnLoad_MFD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoad_MFD.ForeColor = System.Drawing.Color.Black
        Me.btnLoad_MFD.Location = New System.Drawing.Point(17, 25)
        Me.btnLoad_MFD.Name = "btnLoad_MFD"
        Me.btnLoad_MFD.Size = New System.Drawing.Size(69, 30)
        Me.btnLoad_MFD.TabIndex = 34
        Me.btnLoad_MFD.Text = "Load"
        Me.btnLoad_MFD.UseVisualStyleBackColor = False
        Me.btnSave_MFD.BackColor = System.Drawing.Color.Silver
        Me.btnSave_MFD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave_MFD.ForeColor = System.Drawing.Color.Black
        Me.btnSave_MFD.Location = New System.Drawing.Point(107, 25)
        Me.btnSave_MFD.Name = "btnSave_MFD"
        Me.btnSave_MFD.Size = New System.Drawing.Size(76, 30)
        Me.btnSave_MFD.TabIndex = 35
        Me.btnSave_MFD.Text = "Backup"
        Me.btnSave_MFD.UseVisualStyleBackColor = False
        Me.grpDGFT.BackColor = System.Drawing.Color.Transparent
        Me.grpDGFT.Controls.Add(Me.chbDGFT_MFD2_Right)
        Me.grpDGFT.Controls.Add(Me.chbDGFT_MFD2_Center)
        Me.grpDGFT.Controls.Add(Me.chbDGFT_MFD2_Left)
        Me.grpDGFT.Controls.Add(Me.cboDGFT2_Right)
        Me.grpDGFT.Controls.Add(Me.cboDGFT2_Center)
        Me.grpDGFT.Controls.Add(Me.cboDGFT2_Left)
        Me.grpDGFT.Controls.Add(Me.chbDGFT_MFD1_Right)
        Me.grpDGFT.Controls.Add(Me.chbDGFT_MFD1_Center)
        Me.grpDGFT.Controls.Add(Me.chbDGFT_MFD1_Left)
        Me.grpDGFT.Controls.Add(Me.cboDGFT1_Right)
        Me.grpDGFT.Controls.Add(Me.cboDGFT1_Center)
        Me.grpDGFT.Controls.Add(Me.cboDGFT1_Left)
        Me.grpDGFT.ForeColor = System.Drawing.Color.White
        Me.grpDGFT.Location = New System.Drawing.Point(22, 374)
        Me.grpDGFT.Name = "grpDGFT"
        Me.grpDGFT.Size = New System.Drawing.Size(490, 68)
        Me.grpDGFT.TabIndex = 32
        Me.grpDGFT.TabStop = False
        Me.grpDGFT.Text = "DGFT OVRD"
        Me.chbDGFT_MFD2_Right.AutoSize = True
        Me.chbDGFT_MFD2_Right.Location = New System.Drawing.Point(401, 18)
        Me.chbDGFT_MFD2_Right.Name = "chbDGFT_MFD2_Right"
        Me.chbDGFT_MFD2_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD2_Right.TabIndex = 16
        Me.chbDGFT_MFD2_Right.UseVisualStyleBackColor = True
        Me.chbDGFT_MFD2_Center.AutoSize = True
        Me.chbDGFT_MFD2_Center.Location = New System.Drawing.Point(348, 18)
        Me.chbDGFT_MFD2_Center.Name = "chbDGFT_MFD2_Center"
        Me.chbDGFT_MFD2_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD2_Center.TabIndex = 15
        Me.chbDGFT_MFD2_Center.UseVisualStyleBackColor = True
        Me.chbDGFT_MFD2_Left.AutoSize = True
        Me.chbDGFT_MFD2_Left.Location = New System.Drawing.Point(299, 18)
        Me.chbDGFT_MFD2_Left.Name = "chbDGFT_MFD2_Left"
        Me.chbDGFT_MFD2_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD2_Left.TabIndex = 14
        Me.chbDGFT_MFD2_Left.UseVisualStyleBackColor = True
        Me.cboDGFT2_Right.DropDownHeight = 200
        Me.cboDGFT2_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT2_Right.FormattingEnabled = True
        Me.cboDGFT2_Right.IntegralHeight = False
        Me.cboDGFT2_Right.Location = New System.Drawing.Point(385, 35)
        Me.cboDGFT2_Right.Name = "cboDGFT2_Right"
        Me.cboDGFT2_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT2_Right.TabIndex = 13
        Me.cboDGFT2_Center.DropDownHeight = 200
        Me.cboDGFT2_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT2_Center.FormattingEnabled = True
        Me.cboDGFT2_Center.IntegralHeight = False
        Me.cboDGFT2_Center.Location = New System.Drawing.Point(333, 35)
        Me.cboDGFT2_Center.Name = "cboDGFT2_Center"
        Me.cboDGFT2_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT2_Center.TabIndex = 12
        Me.cboDGFT2_Left.DropDownHeight = 200
        Me.cboDGFT2_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT2_Left.FormattingEnabled = True
        Me.cboDGFT2_Left.IntegralHeight = False
        Me.cboDGFT2_Left.Location = New System.Drawing.Point(281, 35)
        Me.cboDGFT2_Left.Name = "cboDGFT2_Left"
        Me.cboDGFT2_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT2_Left.TabIndex = 11
        Me.chbDGFT_MFD1_Right.AutoSize = True
        Me.chbDGFT_MFD1_Right.Location = New System.Drawing.Point(167, 18)
        Me.chbDGFT_MFD1_Right.Name = "chbDGFT_MFD1_Right"
        Me.chbDGFT_MFD1_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD1_Right.TabIndex = 9
        Me.chbDGFT_MFD1_Right.UseVisualStyleBackColor = True
        Me.chbDGFT_MFD1_Center.AutoSize = True
        Me.chbDGFT_MFD1_Center.Location = New System.Drawing.Point(114, 18)
        Me.chbDGFT_MFD1_Center.Name = "chbDGFT_MFD1_Center"
        Me.chbDGFT_MFD1_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD1_Center.TabIndex = 8
        Me.chbDGFT_MFD1_Center.UseVisualStyleBackColor = True
        Me.chbDGFT_MFD1_Left.AutoSize = True
        Me.chbDGFT_MFD1_Left.Location = New System.Drawing.Point(65, 18)
        Me.chbDGFT_MFD1_Left.Name = "chbDGFT_MFD1_Left"
        Me.chbDGFT_MFD1_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD1_Left.TabIndex = 7
        Me.chbDGFT_MFD1_Left.UseVisualStyleBackColor = True
        Me.cboDGFT1_Right.DropDownHeight = 200
        Me.cboDGFT1_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT1_Right.FormattingEnabled = True
        Me.cboDGFT1_Right.IntegralHeight = False
        Me.cboDGFT1_Right.Location = New System.Drawing.Point(151, 35)
        Me.cboDGFT1_Right.Name = "cboDGFT1_Right"
        Me.cboDGFT1_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT1_Right.TabIndex = 6
        Me.cboDGFT1_Center.DropDownHeight = 200
        Me.cboDGFT1_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT1_Center.FormattingEnabled = True
        Me.cboDGFT1_Center.IntegralHeight = False
        Me.cboDGFT1_Center.Location = New System.Drawing.Point(99, 35)
        Me.cboDGFT1_Center.Name = "cboDGFT1_Center"
        Me.cboDGFT1_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT1_Center.TabIndex = 5
        Me.cboDGFT1_Left.DropDownHeight = 200
        Me.cboDGFT1_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT1_Left.FormattingEnabled = True
        Me.cboDGFT1_Left.IntegralHeight = False
        Me.cboDGFT1_Left.Location = New System.Drawing.Point(47, 35)
        Me.cboDGFT1_Left.Name = "cboDGFT1_Left"
        Me.cboDGFT1_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT1_Left.TabIndex = 4
        Me.grpNAV.BackColor = System.Drawing.Color.Transparent
        Me.grpNAV.Controls.Add(Me.chbNAV_MFD2_Right)
        Me.grpNAV.Controls.Add(Me.chbNAV_MFD2_Center)
        Me.grpNAV.Controls.Add(Me.chbNAV_MFD2_Left)
        Me.grpNAV.Controls.Add(Me.cboNAV2_Right)
        Me.grpNAV.Controls.Add(Me.cboNAV2_Center)
        Me.grpNAV.Controls.Add(Me.cboNAV2_Left)
        Me.grpNAV.Controls.Add(Me.chbNAV_MFD1_Right)
        Me.grpNAV.Controls.Add(Me.chbNAV_MFD1_Center)
        Me.grpNAV.Controls.Add(Me.chbNAV_MFD1_Left)
        Me.grpNAV.Controls.Add(Me.cboNAV1_Right)
        Me.grpNAV.Controls.Add(Me.cboNAV1_Center)
        Me.grpNAV.Controls.Add(Me.cboNAV1_Left)
        Me.grpNAV.ForeColor = System.Drawing.Color.White
        Me.grpNAV.Location = New System.Drawing.Point(22, 226)
        Me.grpNAV.Name = "grpNAV"
        Me.grpNAV.Size = New System.Drawing.Size(490, 68)
        Me.grpNAV.TabIndex = 33
        Me.grpNAV.TabStop = False
        Me.grpNAV.Text = "NAV"
        Me.chbNAV_MFD2_Right.AutoSize = True
        Me.chbNAV_MFD2_Right.Location = New System.Drawing.Point(401, 18)
        Me.chbNAV_MFD2_Right.Name = "chbNAV_MFD2_Right"
        Me.chbNAV_MFD2_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD2_Right.TabIndex = 16
        Me.chbNAV_MFD2_Right.UseVisualStyleBackColor = True
        Me.chbNAV_MFD2_Center.AutoSize = True
        Me.chbNAV_MFD2_Center.Location = New System.Drawing.Point(348, 18)
        Me.chbNAV_MFD2_Center.Name = "chbNAV_MFD2_Center"
        Me.chbNAV_MFD2_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD2_Center.TabIndex = 15
        Me.chbNAV_MFD2_Center.UseVisualStyleBackColor = True
        Me.chbNAV_MFD2_Left.AutoSize = True
        Me.chbNAV_MFD2_Left.Location = New System.Drawing.Point(299, 18)
        Me.chbNAV_MFD2_Left.Name = "chbNAV_MFD2_Left"
        Me.chbNAV_MFD2_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD2_Left.TabIndex = 14
        Me.chbNAV_MFD2_Left.UseVisualStyleBackColor = True
        Me.cboNAV2_Right.DropDownHeight = 200
        Me.cboNAV2_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV2_Right.FormattingEnabled = True
        Me.cboNAV2_Right.IntegralHeight = False
        Me.cboNAV2_Right.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV2_Right.Location = New System.Drawing.Point(385, 35)
        Me.cboNAV2_Right.Name = "cboNAV2_Right"
        Me.cboNAV2_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV2_Right.TabIndex = 13
        Me.cboNAV2_Center.DropDownHeight = 200
        Me.cboNAV2_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV2_Center.FormattingEnabled = True
        Me.cboNAV2_Center.IntegralHeight = False
        Me.cboNAV2_Center.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV2_Center.Location = New System.Drawing.Point(333, 35)
        Me.cboNAV2_Center.Name = "cboNAV2_Center"
        Me.cboNAV2_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV2_Center.TabIndex = 12
        Me.cboNAV2_Left.DropDownHeight = 200
        Me.cboNAV2_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV2_Left.FormattingEnabled = True
        Me.cboNAV2_Left.IntegralHeight = False
        Me.cboNAV2_Left.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV2_Left.Location = New System.Drawing.Point(281, 35)
        Me.cboNAV2_Left.Name = "cboNAV2_Left"
        Me.cboNAV2_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV2_Left.TabIndex = 11
        Me.chbNAV_MFD1_Right.AutoSize = True
        Me.chbNAV_MFD1_Right.Location = New System.Drawing.Point(167, 18)
        Me.chbNAV_MFD1_Right.Name = "chbNAV_MFD1_Right"
        Me.chbNAV_MFD1_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD1_Right.TabIndex = 9
        Me.chbNAV_MFD1_Right.UseVisualStyleBackColor = True
        Me.chbNAV_MFD1_Center.AutoSize = True
        Me.chbNAV_MFD1_Center.Location = New System.Drawing.Point(114, 18)
        Me.chbNAV_MFD1_Center.Name = "chbNAV_MFD1_Center"
        Me.chbNAV_MFD1_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD1_Center.TabIndex = 8
        Me.chbNAV_MFD1_Center.UseVisualStyleBackColor = True
        Me.chbNAV_MFD1_Left.AutoSize = True
        Me.chbNAV_MFD1_Left.Location = New System.Drawing.Point(65, 18)
        Me.chbNAV_MFD1_Left.Name = "chbNAV_MFD1_Left"
        Me.chbNAV_MFD1_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD1_Left.TabIndex = 7
        Me.chbNAV_MFD1_Left.UseVisualStyleBackColor = True
        Me.cboNAV1_Right.DropDownHeight = 200
        Me.cboNAV1_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV1_Right.FormattingEnabled = True
        Me.cboNAV1_Right.IntegralHeight = False
        Me.cboNAV1_Right.Location = New System.Drawing.Point(151, 35)
        Me.cboNAV1_Right.Name = "cboNAV1_Right"
        Me.cboNAV1_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV1_Right.TabIndex = 6
        Me.cboNAV1_Center.DropDownHeight = 200
        Me.cboNAV1_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV1_Center.FormattingEnabled = True
        Me.cboNAV1_Center.IntegralHeight = False
        Me.cboNAV1_Center.Location = New System.Drawing.Point(99, 35)
        Me.cboNAV1_Center.Name = "cboNAV1_Center"
        Me.cboNAV1_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV1_Center.TabIndex = 5
        Me.cboNAV1_Left.DropDownHeight = 200
        Me.cboNAV1_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV1_Left.FormattingEnabled = True
        Me.cboNAV1_Left.IntegralHeight = False
        Me.cboNAV1_Left.Location = New System.Drawing.Point(47, 35)
        Me.cboNAV1_Left.Name = "cboNAV1_Left"
        Me.cboNAV1_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV1_Left.TabIndex = 4
        Me.grpA_G.BackColor = System.Drawing.Color.Transparent
        Me.grpA_G.Controls.Add(Me.chbAG_MFD2_Right)
        Me.grpA_G.Controls.Add(Me.chbAG_MFD2_Center)
        Me.grpA_G.Controls.Add(Me.chbAG_MFD2_Left)
        Me.grpA_G.Controls.Add(Me.cboAG2_Right)
        Me.grpA_G.Controls.Add(Me.cboAG2_Center)
        Me.grpA_G.Controls.Add(Me.cboAG2_Left)
        Me.grpA_G.Controls.Add(Me.chbAG_MFD1_Right)
        Me.grpA_G.Controls.Add(Me.chbAG_MFD1_Center)
        Me.grpA_G.Controls.Add(Me.chbAG_MFD1_Left)
        Me.grpA_G.Controls.Add(Me.cboAG1_Right)
        Me.grpA_G.Controls.Add(Me.cboAG1_Center)
        Me.grpA_G.Controls.Add(Me.cboAG1_Left)
        Me.grpA_G.ForeColor = System.Drawing.Color.White
        Me.grpA_G.Location = New System.Drawing.Point(22, 78)
        Me.grpA_G.Name = "grpA_G"
        Me.grpA_G.Size = New System.Drawing.Size(490, 68)
        Me.grpA_G.TabIndex = 32
        Me.grpA_G.TabStop = False
        Me.grpA_G.Text = "A-G"
        Me.chbAG_MFD2_Right.AutoSize = True
        Me.chbAG_MFD2_Right.Location = New System.Drawing.Point(400, 18)
        Me.chbAG_MFD2_Right.Name = "chbAG_MFD2_Right"
        Me.chbAG_MFD2_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD2_Right.TabIndex = 16
        Me.chbAG_MFD2_Right.UseVisualStyleBackColor = True
        Me.chbAG_MFD2_Center.AutoSize = True
        Me.chbAG_MFD2_Center.Location = New System.Drawing.Point(347, 18)
        Me.chbAG_MFD2_Center.Name = "chbAG_MFD2_Center"
        Me.chbAG_MFD2_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD2_Center.TabIndex = 15
        Me.chbAG_MFD2_Center.UseVisualStyleBackColor = True
        Me.chbAG_MFD2_Left.AutoSize = True
        Me.chbAG_MFD2_Left.Location = New System.Drawing.Point(298, 18)
        Me.chbAG_MFD2_Left.Name = "chbAG_MFD2_Left"
        Me.chbAG_MFD2_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD2_Left.TabIndex = 14
        Me.chbAG_MFD2_Left.UseVisualStyleBackColor = True
        Me.cboAG2_Right.DropDownHeight = 200
        Me.cboAG2_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG2_Right.FormattingEnabled = True
        Me.cboAG2_Right.IntegralHeight = False
        Me.cboAG2_Right.Location = New System.Drawing.Point(384, 35)
        Me.cboAG2_Right.Name = "cboAG2_Right"
        Me.cboAG2_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboAG2_Right.TabIndex = 13
        Me.cboAG2_Center.DropDownHeight = 200
        Me.cboAG2_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG2_Center.FormattingEnabled = True
        Me.cboAG2_Center.IntegralHeight = False
        Me.cboAG2_Center.Location = New System.Drawing.Point(332, 35)
        Me.cboAG2_Center.Name = "cboAG2_Center"
        Me.cboAG2_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboAG2_Center.TabIndex = 12
        Me.cboAG2_Left.DropDownHeight = 200
        Me.cboAG2_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG2_Left.FormattingEnabled = True
        Me.cboAG2_Left.IntegralHeight = False
        Me.cboAG2_Left.Location = New System.Drawing.Point(280, 35)
        Me.cboAG2_Left.Name = "cboAG2_Left"
        Me.cboAG2_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboAG2_Left.TabIndex = 11
        Me.chbAG_MFD1_Right.AutoSize = True
        Me.chbAG_MFD1_Right.Location = New System.Drawing.Point(163, 18)
        Me.chbAG_MFD1_Right.Name = "chbAG_MFD1_Right"
        Me.chbAG_MFD1_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD1_Right.TabIndex = 9
        Me.chbAG_MFD1_Right.UseVisualStyleBackColor = True
        Me.chbAG_MFD1_Center.AutoSize = True
        Me.chbAG_MFD1_Center.Location = New System.Drawing.Point(113, 18)
        Me.chbAG_MFD1_Center.Name = "chbAG_MFD1_Center"
        Me.chbAG_MFD1_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD1_Center.TabIndex = 8
        Me.chbAG_MFD1_Center.UseVisualStyleBackColor = True
        Me.chbAG_MFD1_Left.AutoSize = True
        Me.chbAG_MFD1_Left.Location = New System.Drawing.Point(64, 18)
        Me.chbAG_MFD1_Left.Name = "chbAG_MFD1_Left"
        Me.chbAG_MFD1_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD1_Left.TabIndex = 7
        Me.chbAG_MFD1_Left.UseVisualStyleBackColor = True
        Me.cboAG1_Right.DropDownHeight = 200
        Me.cboAG1_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG1_Right.FormattingEnabled = True
        Me.cboAG1_Right.IntegralHeight = False
        Me.cboAG1_Right.Location = New System.Drawing.Point(150, 35)
        Me.cboAG1_Right.Name = "cboAG1_Right"
        Me.cboAG1_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboAG1_Right.TabIndex = 6
        Me.cboAG1_Center.DropDownHeight = 200
        Me.cboAG1_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG1_Center.FormattingEnabled = True
        Me.cboAG1_Center.IntegralHeight = False
        Me.cboAG1_Center.Location = New System.Drawing.Point(98, 35)
        Me.cboAG1_Center.Name = "cboAG1_Center"
        Me.cboAG1_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboAG1_Center.TabIndex = 5
        Me.cboAG1_Left.DropDownHeight = 200
        Me.cboAG1_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG1_Left.FormattingEnabled = True
        Me.cboAG1_Left.IntegralHeight = False
        Me.cboAG1_Left.ItemHeight = 14
        Me.cboAG1_Left.Location = New System.Drawing.Point(46, 35)
        Me.cboAG1_Left.Name = "cboAG1_Left"
        Me.cboAG1_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboAG1_Left.TabIndex = 4
        Me.grpA_A.BackColor = System.Drawing.Color.Transparent
        Me.grpA_A.Controls.Add(Me.cboAA1_Left)
        Me.grpA_A.Controls.Add(Me.chbAA_MFD2_Right)
        Me.grpA_A.Controls.Add(Me.chbAA_MFD2_Center)
        Me.grpA_A.Controls.Add(Me.chbAA_MFD2_Left)
        Me.grpA_A.Controls.Add(Me.cboAA2_Right)
        Me.grpA_A.Controls.Add(Me.cboAA2_Center)
        Me.grpA_A.Controls.Add(Me.cboAA2_Left)
        Me.grpA_A.Controls.Add(Me.chbAA_MFD1_Center)
        Me.grpA_A.Controls.Add(Me.chbAA_MFD1_Right)
        Me.grpA_A.Controls.Add(Me.chbAA_MFD1_Left)
        Me.grpA_A.Controls.Add(Me.cboAA1_Right)
        Me.grpA_A.Controls.Add(Me.cboAA1_Center)
        Me.grpA_A.ForeColor = System.Drawing.Color.White
        Me.grpA_A.Location = New System.Drawing.Point(22, 152)
        Me.grpA_A.Name = "grpA_A"
        Me.grpA_A.Size = New System.Drawing.Size(490, 68)
        Me.grpA_A.TabIndex = 0
        Me.grpA_A.TabStop = False
        Me.grpA_A.Text = "A-A"
        Me.cboAA1_Left.DropDownHeight = 200
        Me.cboAA1_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA1_Left.FormattingEnabled = True
        Me.cboAA1_Left.IntegralHeight = False
        Me.cboAA1_Left.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboAA1_Left.Location = New System.Drawing.Point(46, 35)
        Me.cboAA1_Left.MaxDropDownItems = 13
        Me.cboAA1_Left.Name = "cboAA1_Left"
        Me.cboAA1_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboAA1_Left.TabIndex = 4
        Me.chbAA_MFD2_Right.AutoSize = True
        Me.chbAA_MFD2_Right.Location = New System.Drawing.Point(400, 18)
        Me.chbAA_MFD2_Right.Name = "chbAA_MFD2_Right"
        Me.chbAA_MFD2_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD2_Right.TabIndex = 16
        Me.chbAA_MFD2_Right.UseVisualStyleBackColor = True
        Me.chbAA_MFD2_Center.AutoSize = True
        Me.chbAA_MFD2_Center.Location = New System.Drawing.Point(347, 18)
        Me.chbAA_MFD2_Center.Name = "chbAA_MFD2_Center"
        Me.chbAA_MFD2_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD2_Center.TabIndex = 15
        Me.chbAA_MFD2_Center.UseVisualStyleBackColor = True
        Me.chbAA_MFD2_Left.AutoSize = True
        Me.chbAA_MFD2_Left.Location = New System.Drawing.Point(298, 18)
        Me.chbAA_MFD2_Left.Name = "chbAA_MFD2_Left"
        Me.chbAA_MFD2_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD2_Left.TabIndex = 14
        Me.chbAA_MFD2_Left.UseVisualStyleBackColor = True
        Me.cboAA2_Right.DropDownHeight = 200
        Me.cboAA2_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA2_Right.FormattingEnabled = True
        Me.cboAA2_Right.IntegralHeight = False
        Me.cboAA2_Right.Location = New System.Drawing.Point(384, 35)
        Me.cboAA2_Right.Name = "cboAA2_Right"
        Me.cboAA2_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboAA2_Right.TabIndex = 13
        Me.cboAA2_Center.DropDownHeight = 200
        Me.cboAA2_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA2_Center.FormattingEnabled = True
        Me.cboAA2_Center.IntegralHeight = False
        Me.cboAA2_Center.Location = New System.Drawing.Point(332, 35)
        Me.cboAA2_Center.Name = "cboAA2_Center"
        Me.cboAA2_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboAA2_Center.TabIndex = 12
        Me.cboAA2_Left.DropDownHeight = 200
        Me.cboAA2_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA2_Left.FormattingEnabled = True
        Me.cboAA2_Left.IntegralHeight = False
        Me.cboAA2_Left.Location = New System.Drawing.Point(280, 35)
        Me.cboAA2_Left.Name = "cboAA2_Left"
        Me.cboAA2_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboAA2_Left.TabIndex = 11
        Me.chbAA_MFD1_Center.AutoSize = True
        Me.chbAA_MFD1_Center.Location = New System.Drawing.Point(113, 18)
        Me.chbAA_MFD1_Center.Name = "chbAA_MFD1_Center"
        Me.chbAA_MFD1_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD1_Center.TabIndex = 9
        Me.chbAA_MFD1_Center.UseVisualStyleBackColor = True
        Me.chbAA_MFD1_Right.AutoSize = True
        Me.chbAA_MFD1_Right.Location = New System.Drawing.Point(166, 18)
        Me.chbAA_MFD1_Right.Name = "chbAA_MFD1_Right"
        Me.chbAA_MFD1_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD1_Right.TabIndex = 8
        Me.chbAA_MFD1_Right.UseVisualStyleBackColor = True
        Me.chbAA_MFD1_Left.AutoSize = True
        Me.chbAA_MFD1_Left.Location = New System.Drawing.Point(64, 19)
        Me.chbAA_MFD1_Left.Name = "chbAA_MFD1_Left"
        Me.chbAA_MFD1_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD1_Left.TabIndex = 7
        Me.chbAA_MFD1_Left.UseVisualStyleBackColor = True
        Me.cboAA1_Right.DropDownHeight = 200
        Me.cboAA1_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA1_Right.FormattingEnabled = True
        Me.cboAA1_Right.IntegralHeight = False
        Me.cboAA1_Right.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboAA1_Right.Location = New System.Drawing.Point(150, 35)
        Me.cboAA1_Right.Name = "cboAA1_Right"
        Me.cboAA1_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboAA1_Right.TabIndex = 6
        Me.cboAA1_Center.DropDownHeight = 200
        Me.cboAA1_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA1_Center.FormattingEnabled = True
        Me.cboAA1_Center.IntegralHeight = False
        Me.cboAA1_Center.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboAA1_Center.Location = New System.Drawing.Point(98, 35)
        Me.cboAA1_Center.Name = "cboAA1_Center"
        Me.cboAA1_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboAA1_Center.TabIndex = 5
        Me.pnlMfdRed.BackgroundImage = CType(resources.GetObject("pnlMfdRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlMfdRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMfdRed.Location = New System.Drawing.Point(361, 571)
        Me.pnlMfdRed.Name = "pnlMfdRed"
        Me.pnlMfdRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlMfdRed.TabIndex = 465
        Me.pnlMfdGreen.BackgroundImage = CType(resources.GetObject("pnlMfdGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlMfdGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlMfdGreen.Location = New System.Drawing.Point(361, 571)
        Me.pnlMfdGreen.Name = "pnlMfdGreen"
        Me.pnlMfdGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlMfdGreen.TabIndex = 466
        Me.tabRadio.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabRadio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabRadio.Controls.Add(Me.pnlRadGreen)
        Me.tabRadio.Controls.Add(Me.pnlRadRed)
        Me.tabRadio.Controls.Add(Me.lblSide)
        Me.tabRadio.Controls.Add(Me.btnSaveDtcRad)
        Me.tabRadio.Controls.Add(Me.grpRadSetting)
        Me.tabRadio.Controls.Add(Me.lblInfo)
        Me.tabRadio.Controls.Add(Me.grpBackup_RAD)
        Me.tabRadio.Controls.Add(Me.lblCallsignRad)
        Me.tabRadio.Controls.Add(Me.grpDatabase)
        Me.tabRadio.Controls.Add(Me.grpRadioNav)
        Me.tabRadio.Controls.Add(Me.grpVHF)
        Me.tabRadio.Controls.Add(Me.grpUHF)
        Me.tabRadio.Controls.Add(Me.btnCreatePPT)
        Me.tabRadio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabRadio.ForeColor = System.Drawing.Color.White
        Me.tabRadio.Location = New System.Drawing.Point(4, 34)
        Me.tabRadio.Name = "tabRadio"
        Me.tabRadio.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRadio.Size = New System.Drawing.Size(1242, 637)
        Me.tabRadio.TabIndex = 3
        Me.tabRadio.Text = "RADIO/NAV"
        Me.pnlRadGreen.BackgroundImage = CType(resources.GetObject("pnlRadGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlRadGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRadGreen.Location = New System.Drawing.Point(367, 584)
        Me.pnlRadGreen.Name = "pnlRadGreen"
        Me.pnlRadGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlRadGreen.TabIndex = 460
        Me.pnlRadRed.BackgroundImage = CType(resources.GetObject("pnlRadRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlRadRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRadRed.Location = New System.Drawing.Point(367, 584)
        Me.pnlRadRed.Name = "pnlRadRed"
        Me.pnlRadRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlRadRed.TabIndex = 459
        Me.lblSide.AutoSize = True
        Me.lblSide.BackColor = System.Drawing.Color.Transparent
        Me.lblSide.ForeColor = System.Drawing.Color.White
        Me.lblSide.Location = New System.Drawing.Point(100, 13)
        Me.lblSide.Name = "lblSide"
        Me.lblSide.Size = New System.Drawing.Size(80, 19)
        Me.lblSide.TabIndex = 458
        Me.lblSide.Text = "Blue side"
        Me.btnSaveDtcRad.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcRad.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcRad.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcRad.Location = New System.Drawing.Point(249, 576)
        Me.btnSaveDtcRad.Name = "btnSaveDtcRad"
        Me.btnSaveDtcRad.Size = New System.Drawing.Size(112, 30)
        Me.btnSaveDtcRad.TabIndex = 457
        Me.btnSaveDtcRad.Text = "Save DTC"
        Me.btnSaveDtcRad.UseVisualStyleBackColor = True
        Me.grpRadSetting.BackColor = System.Drawing.Color.Transparent
        Me.grpRadSetting.Controls.Add(Me.btnBlue)
        Me.grpRadSetting.Controls.Add(Me.btnRed)
        Me.grpRadSetting.Controls.Add(Me.btnDefault)
        Me.grpRadSetting.ForeColor = System.Drawing.Color.White
        Me.grpRadSetting.Location = New System.Drawing.Point(420, 551)
        Me.grpRadSetting.Name = "grpRadSetting"
        Me.grpRadSetting.Size = New System.Drawing.Size(253, 62)
        Me.grpRadSetting.TabIndex = 450
        Me.grpRadSetting.TabStop = False
        Me.grpRadSetting.Text = "Quick Settings"
        Me.btnBlue.BackColor = System.Drawing.Color.Silver
        Me.btnBlue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBlue.ForeColor = System.Drawing.Color.Black
        Me.btnBlue.Location = New System.Drawing.Point(179, 22)
        Me.btnBlue.Name = "btnBlue"
        Me.btnBlue.Size = New System.Drawing.Size(60, 30)
        Me.btnBlue.TabIndex = 8
        Me.btnBlue.Text = "Blue"
        Me.btnBlue.UseVisualStyleBackColor = False
        Me.btnRed.BackColor = System.Drawing.Color.Silver
        Me.btnRed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRed.ForeColor = System.Drawing.Color.Black
        Me.btnRed.Location = New System.Drawing.Point(104, 22)
        Me.btnRed.Name = "btnRed"
        Me.btnRed.Size = New System.Drawing.Size(60, 30)
        Me.btnRed.TabIndex = 7
        Me.btnRed.Text = "RED"
        Me.btnRed.UseVisualStyleBackColor = False
        Me.btnDefault.BackColor = System.Drawing.Color.Silver
        Me.btnDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDefault.ForeColor = System.Drawing.Color.Black
        Me.btnDefault.Location = New System.Drawing.Point(6, 22)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(80, 30)
        Me.btnDefault.TabIndex = 6
        Me.btnDefault.Text = "Default"
        Me.btnDefault.UseVisualStyleBackColor = False
        Me.lblInfo.Location = New System.Drawing.Point(969, 22)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(244, 60)
        Me.lblInfo.TabIndex = 66
        Me.lblInfo.Text = "Click on the rwy threshold or center coordinates to set a STPT with these coordina" & _
            "tes"
        Me.grpBackup_RAD.BackColor = System.Drawing.Color.Transparent
        Me.grpBackup_RAD.Controls.Add(Me.btnRadio_Load)
        Me.grpBackup_RAD.Controls.Add(Me.btnRadio_Save)
        Me.grpBackup_RAD.ForeColor = System.Drawing.Color.White
        Me.grpBackup_RAD.Location = New System.Drawing.Point(26, 551)
        Me.grpBackup_RAD.Name = "grpBackup_RAD"
        Me.grpBackup_RAD.Size = New System.Drawing.Size(198, 62)
        Me.grpBackup_RAD.TabIndex = 449
        Me.grpBackup_RAD.TabStop = False
        Me.grpBackup_RAD.Text = "Backup Preferences"
        Me.btnRadio_Load.BackColor = System.Drawing.Color.Silver
        Me.btnRadio_Load.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRadio_Load.ForeColor = System.Drawing.Color.Black
        Me.btnRadio_Load.Location = New System.Drawing.Point(17, 25)
        Me.btnRadio_Load.Name = "btnRadio_Load"
        Me.btnRadio_Load.Size = New System.Drawing.Size(69, 30)
        Me.btnRadio_Load.TabIndex = 30
        Me.btnRadio_Load.Text = "Load"
        Me.btnRadio_Load.UseVisualStyleBackColor = False
        Me.btnRadio_Save.BackColor = System.Drawing.Color.Silver
        Me.btnRadio_Save.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRadio_Save.ForeColor = System.Drawing.Color.Black
        Me.btnRadio_Save.Location = New System.Drawing.Point(107, 25)
        Me.btnRadio_Save.Name = "btnRadio_Save"
        Me.btnRadio_Save.Size = New System.Drawing.Size(76, 30)
        Me.btnRadio_Save.TabIndex = 31
        Me.btnRadio_Save.Text = "Backup"
        Me.btnRadio_Save.UseVisualStyleBackColor = False
        Me.lblCallsignRad.AutoSize = True
        Me.lblCallsignRad.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignRad.ForeColor = System.Drawing.Color.White
        Me.lblCallsignRad.Location = New System.Drawing.Point(447, 13)
        Me.lblCallsignRad.Name = "lblCallsignRad"
        Me.lblCallsignRad.Size = New System.Drawing.Size(179, 19)
        Me.lblCallsignRad.TabIndex = 448
        Me.lblCallsignRad.Text = "No Callsign file loaded"
        Me.grpDatabase.BackColor = System.Drawing.Color.Transparent
        Me.grpDatabase.Controls.Add(Me.lblMagVar)
        Me.grpDatabase.Controls.Add(Me.lblVar)
        Me.grpDatabase.Controls.Add(Me.grpDbInfo)
        Me.grpDatabase.Controls.Add(Me.lblAPT_AtisVHF_Val)
        Me.grpDatabase.Controls.Add(Me.lblAtisVhf)
        Me.grpDatabase.Controls.Add(Me.lblAPT_LsoUHF_Val)
        Me.grpDatabase.Controls.Add(Me.lblAPT_OpsUHF_Val)
        Me.grpDatabase.Controls.Add(Me.lblLsoUhf)
        Me.grpDatabase.Controls.Add(Me.lblOpsUhf)
        Me.grpDatabase.Controls.Add(Me.lblAPT_GndUHF_Val)
        Me.grpDatabase.Controls.Add(Me.lblAPT_AppUHF_Val)
        Me.grpDatabase.Controls.Add(Me.lblGndUhf)
        Me.grpDatabase.Controls.Add(Me.lblAppUhf)
        Me.grpDatabase.Controls.Add(Me.lblTrl_Val)
        Me.grpDatabase.Controls.Add(Me.lblTrl)
        Me.grpDatabase.Controls.Add(Me.grpCenter34)
        Me.grpDatabase.Controls.Add(Me.grpCenter12)
        Me.grpDatabase.Controls.Add(Me.lblTCN_Val)
        Me.grpDatabase.Controls.Add(Me.grpRwy4)
        Me.grpDatabase.Controls.Add(Me.grpRwy3)
        Me.grpDatabase.Controls.Add(Me.grpRwy2)
        Me.grpDatabase.Controls.Add(Me.grpRwy1)
        Me.grpDatabase.Controls.Add(Me.lblIata_Val)
        Me.grpDatabase.Controls.Add(Me.lblIata)
        Me.grpDatabase.Controls.Add(Me.lblIcao_Val)
        Me.grpDatabase.Controls.Add(Me.lblIcao)
        Me.grpDatabase.Controls.Add(Me.btnChart)
        Me.grpDatabase.Controls.Add(Me.lblTCN_RNG_Val)
        Me.grpDatabase.Controls.Add(Me.lblTCN_RNG)
        Me.grpDatabase.Controls.Add(Me.btnTCN)
        Me.grpDatabase.Controls.Add(Me.lblTCN)
        Me.grpDatabase.Controls.Add(Me.lblELV_Val)
        Me.grpDatabase.Controls.Add(Me.lblLON_Val)
        Me.grpDatabase.Controls.Add(Me.lblLAT_Val)
        Me.grpDatabase.Controls.Add(Me.lblELV)
        Me.grpDatabase.Controls.Add(Me.lblLON)
        Me.grpDatabase.Controls.Add(Me.lblLAT)
        Me.grpDatabase.Controls.Add(Me.btnSet_VHF)
        Me.grpDatabase.Controls.Add(Me.btnSet_UHF)
        Me.grpDatabase.Controls.Add(Me.cboCOMM_2)
        Me.grpDatabase.Controls.Add(Me.cboCOMM_1)
        Me.grpDatabase.Controls.Add(Me.lblAPT_VHF_Val)
        Me.grpDatabase.Controls.Add(Me.lblAPT_UHF_Val)
        Me.grpDatabase.Controls.Add(Me.lblAPT_VAL)
        Me.grpDatabase.Controls.Add(Me.lblAPT_VHF)
        Me.grpDatabase.Controls.Add(Me.lblAPT_UHF)
        Me.grpDatabase.Controls.Add(Me.lblAPT)
        Me.grpDatabase.Controls.Add(Me.btnSelect)
        Me.grpDatabase.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grpDatabase.ForeColor = System.Drawing.Color.White
        Me.grpDatabase.Location = New System.Drawing.Point(701, 141)
        Me.grpDatabase.Name = "grpDatabase"
        Me.grpDatabase.Size = New System.Drawing.Size(512, 472)
        Me.grpDatabase.TabIndex = 5
        Me.grpDatabase.TabStop = False
        Me.grpDatabase.Text = "Airport Database"
        Me.lblMagVar.Location = New System.Drawing.Point(244, 145)
        Me.lblMagVar.Name = "lblMagVar"
        Me.lblMagVar.Size = New System.Drawing.Size(51, 16)
        Me.lblMagVar.TabIndex = 143
        Me.lblVar.ForeColor = System.Drawing.Color.Gray
        Me.lblVar.Location = New System.Drawing.Point(205, 145)
        Me.lblVar.Name = "lblVar"
        Me.lblVar.Size = New System.Drawing.Size(37, 16)
        Me.lblVar.TabIndex = 142
        Me.lblVar.Text = "VAR:"
        Me.grpDbInfo.Controls.Add(Me.lblDbInfo)
        Me.grpDbInfo.ForeColor = System.Drawing.Color.White
        Me.grpDbInfo.Location = New System.Drawing.Point(324, 269)
        Me.grpDbInfo.Name = "grpDbInfo"
        Me.grpDbInfo.Size = New System.Drawing.Size(176, 87)
        Me.grpDbInfo.TabIndex = 141
        Me.grpDbInfo.TabStop = False
        Me.grpDbInfo.Text = "Info"
        Me.lblDbInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDbInfo.ForeColor = System.Drawing.Color.Orange
        Me.lblDbInfo.Location = New System.Drawing.Point(10, 18)
        Me.lblDbInfo.Name = "lblDbInfo"
        Me.lblDbInfo.Size = New System.Drawing.Size(160, 65)
        Me.lblDbInfo.TabIndex = 140
        Me.lblDbInfo.Text = "This color means value is measured or calculated. Data might not have been found " & _
            "in WDP database."
        Me.lblAPT_AtisVHF_Val.Location = New System.Drawing.Point(447, 34)
        Me.lblAPT_AtisVHF_Val.Name = "lblAPT_AtisVHF_Val"
        Me.lblAPT_AtisVHF_Val.Size = New System.Drawing.Size(57, 16)
        Me.lblAPT_AtisVHF_Val.TabIndex = 139
        Me.lblAtisVhf.ForeColor = System.Drawing.Color.Gray
        Me.lblAtisVhf.Location = New System.Drawing.Point(376, 34)
        Me.lblAtisVhf.Name = "lblAtisVhf"
        Me.lblAtisVhf.Size = New System.Drawing.Size(75, 16)
        Me.lblAtisVhf.TabIndex = 138
        Me.lblAtisVhf.Text = "ATIS VHF:"
        Me.lblAtisVhf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblAPT_LsoUHF_Val.Location = New System.Drawing.Point(445, 115)
        Me.lblAPT_LsoUHF_Val.Name = "lblAPT_LsoUHF_Val"
        Me.lblAPT_LsoUHF_Val.Size = New System.Drawing.Size(57, 16)
        Me.lblAPT_LsoUHF_Val.TabIndex = 137
        Me.lblAPT_OpsUHF_Val.Location = New System.Drawing.Point(445, 94)
        Me.lblAPT_OpsUHF_Val.Name = "lblAPT_OpsUHF_Val"
        Me.lblAPT_OpsUHF_Val.Size = New System.Drawing.Size(57, 16)
        Me.lblAPT_OpsUHF_Val.TabIndex = 136
        Me.lblLsoUhf.ForeColor = System.Drawing.Color.Gray
        Me.lblLsoUhf.Location = New System.Drawing.Point(374, 115)
        Me.lblLsoUhf.Name = "lblLsoUhf"
        Me.lblLsoUhf.Size = New System.Drawing.Size(75, 16)
        Me.lblLsoUhf.TabIndex = 135
        Me.lblLsoUhf.Text = "LSO UHF:"
        Me.lblLsoUhf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblOpsUhf.ForeColor = System.Drawing.Color.Gray
        Me.lblOpsUhf.Location = New System.Drawing.Point(375, 94)
        Me.lblOpsUhf.Name = "lblOpsUhf"
        Me.lblOpsUhf.Size = New System.Drawing.Size(74, 16)
        Me.lblOpsUhf.TabIndex = 134
        Me.lblOpsUhf.Text = "OPS UHF:"
        Me.lblOpsUhf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblAPT_GndUHF_Val.Location = New System.Drawing.Point(446, 54)
        Me.lblAPT_GndUHF_Val.Name = "lblAPT_GndUHF_Val"
        Me.lblAPT_GndUHF_Val.Size = New System.Drawing.Size(57, 16)
        Me.lblAPT_GndUHF_Val.TabIndex = 133
        Me.lblAPT_AppUHF_Val.Location = New System.Drawing.Point(446, 74)
        Me.lblAPT_AppUHF_Val.Name = "lblAPT_AppUHF_Val"
        Me.lblAPT_AppUHF_Val.Size = New System.Drawing.Size(57, 16)
        Me.lblAPT_AppUHF_Val.TabIndex = 132
        Me.lblGndUhf.ForeColor = System.Drawing.Color.Gray
        Me.lblGndUhf.Location = New System.Drawing.Point(375, 54)
        Me.lblGndUhf.Name = "lblGndUhf"
        Me.lblGndUhf.Size = New System.Drawing.Size(75, 16)
        Me.lblGndUhf.TabIndex = 131
        Me.lblGndUhf.Text = "GND UHF:"
        Me.lblGndUhf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblAppUhf.ForeColor = System.Drawing.Color.Gray
        Me.lblAppUhf.Location = New System.Drawing.Point(376, 74)
        Me.lblAppUhf.Name = "lblAppUhf"
        Me.lblAppUhf.Size = New System.Drawing.Size(74, 16)
        Me.lblAppUhf.TabIndex = 130
        Me.lblAppUhf.Text = "APP UHF:"
        Me.lblAppUhf.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblTrl_Val.Location = New System.Drawing.Point(154, 145)
        Me.lblTrl_Val.Name = "lblTrl_Val"
        Me.lblTrl_Val.Size = New System.Drawing.Size(40, 16)
        Me.lblTrl_Val.TabIndex = 129
        Me.lblTrl.ForeColor = System.Drawing.Color.Gray
        Me.lblTrl.Location = New System.Drawing.Point(115, 145)
        Me.lblTrl.Name = "lblTrl"
        Me.lblTrl.Size = New System.Drawing.Size(37, 16)
        Me.lblTrl.TabIndex = 128
        Me.lblTrl.Text = "TRL:"
        Me.grpCenter34.Controls.Add(Me.lblCntNorthRwy2)
        Me.grpCenter34.Controls.Add(Me.lblCntEastRwy2)
        Me.grpCenter34.ForeColor = System.Drawing.Color.White
        Me.grpCenter34.Location = New System.Drawing.Point(324, 362)
        Me.grpCenter34.Name = "grpCenter34"
        Me.grpCenter34.Size = New System.Drawing.Size(176, 68)
        Me.grpCenter34.TabIndex = 127
        Me.grpCenter34.TabStop = False
        Me.grpCenter34.Text = "Center of RWY 3/4"
        Me.lblCntNorthRwy2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCntNorthRwy2.ForeColor = System.Drawing.Color.Gray
        Me.lblCntNorthRwy2.Location = New System.Drawing.Point(13, 21)
        Me.lblCntNorthRwy2.Name = "lblCntNorthRwy2"
        Me.lblCntNorthRwy2.Size = New System.Drawing.Size(86, 16)
        Me.lblCntNorthRwy2.TabIndex = 120
    End Sub

End Class
