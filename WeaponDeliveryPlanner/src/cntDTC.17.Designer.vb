Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart17()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.lblUHF_12.Name = "lblUHF_12"
        Me.lblUHF_12.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_12.TabIndex = 11
        Me.lblUHF_12.Text = "Preset 12:"
        Me.lblUHF_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_11
        '
        Me.lblUHF_11.Location = New System.Drawing.Point(10, 275)
        Me.lblUHF_11.Name = "lblUHF_11"
        Me.lblUHF_11.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_11.TabIndex = 10
        Me.lblUHF_11.Text = "Preset 11:"
        Me.lblUHF_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_10
        '
        Me.lblUHF_10.Location = New System.Drawing.Point(10, 253)
        Me.lblUHF_10.Name = "lblUHF_10"
        Me.lblUHF_10.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_10.TabIndex = 9
        Me.lblUHF_10.Text = "Preset 10:"
        Me.lblUHF_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_9
        '
        Me.lblUHF_9.Location = New System.Drawing.Point(10, 231)
        Me.lblUHF_9.Name = "lblUHF_9"
        Me.lblUHF_9.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_9.TabIndex = 8
        Me.lblUHF_9.Text = "Preset 9:"
        Me.lblUHF_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_8
        '
        Me.lblUHF_8.Location = New System.Drawing.Point(10, 209)
        Me.lblUHF_8.Name = "lblUHF_8"
        Me.lblUHF_8.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_8.TabIndex = 7
        Me.lblUHF_8.Text = "Preset 8:"
        Me.lblUHF_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_7
        '
        Me.lblUHF_7.Location = New System.Drawing.Point(10, 187)
        Me.lblUHF_7.Name = "lblUHF_7"
        Me.lblUHF_7.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_7.TabIndex = 6
        Me.lblUHF_7.Text = "Preset 7:"
        Me.lblUHF_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_6
        '
        Me.lblUHF_6.Location = New System.Drawing.Point(10, 165)
        Me.lblUHF_6.Name = "lblUHF_6"
        Me.lblUHF_6.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_6.TabIndex = 5
        Me.lblUHF_6.Text = "Preset 6:"
        Me.lblUHF_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_5
        '
        Me.lblUHF_5.Location = New System.Drawing.Point(10, 143)
        Me.lblUHF_5.Name = "lblUHF_5"
        Me.lblUHF_5.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_5.TabIndex = 4
        Me.lblUHF_5.Text = "Preset 5:"
        Me.lblUHF_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_4
        '
        Me.lblUHF_4.Location = New System.Drawing.Point(10, 121)
        Me.lblUHF_4.Name = "lblUHF_4"
        Me.lblUHF_4.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_4.TabIndex = 3
        Me.lblUHF_4.Text = "Preset 4:"
        Me.lblUHF_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_3
        '
        Me.lblUHF_3.Location = New System.Drawing.Point(10, 99)
        Me.lblUHF_3.Name = "lblUHF_3"
        Me.lblUHF_3.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_3.TabIndex = 2
        Me.lblUHF_3.Text = "Preset 3:"
        Me.lblUHF_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_2
        '
        Me.lblUHF_2.Location = New System.Drawing.Point(10, 77)
        Me.lblUHF_2.Name = "lblUHF_2"
        Me.lblUHF_2.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_2.TabIndex = 1
        Me.lblUHF_2.Text = "Preset 2:"
        Me.lblUHF_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUHF_1
        '
        Me.lblUHF_1.Location = New System.Drawing.Point(10, 55)
        Me.lblUHF_1.Name = "lblUHF_1"
        Me.lblUHF_1.Size = New System.Drawing.Size(68, 14)
        Me.lblUHF_1.TabIndex = 0
        Me.lblUHF_1.Text = "Preset 1:"
        Me.lblUHF_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCreatePPT
        '
        Me.btnCreatePPT.Enabled = False
        Me.btnCreatePPT.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreatePPT.ForeColor = System.Drawing.Color.Black
        Me.btnCreatePPT.Location = New System.Drawing.Point(1001, 96)
        Me.btnCreatePPT.Name = "btnCreatePPT"
        Me.btnCreatePPT.Size = New System.Drawing.Size(176, 30)
        Me.btnCreatePPT.TabIndex = 108
        Me.btnCreatePPT.Text = "Create PPT type"
        Me.btnCreatePPT.UseVisualStyleBackColor = True
        '
        'tabNavOffsets
        '
        Me.tabNavOffsets.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabNavOffsets.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabNavOffsets.Controls.Add(Me.grpVRPTotal)
        Me.tabNavOffsets.Controls.Add(Me.grpVIPTotal)
        Me.tabNavOffsets.Controls.Add(Me.pnlOffsetRed)
        Me.tabNavOffsets.Controls.Add(Me.btnSaveDtcNavOffset)
        Me.tabNavOffsets.Controls.Add(Me.grpOffsetSelections)
        Me.tabNavOffsets.Controls.Add(Me.lblNotice)
        Me.tabNavOffsets.Controls.Add(Me.lblNavOffsets)
        Me.tabNavOffsets.Controls.Add(Me.pnlOffsetGreen)
        Me.tabNavOffsets.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabNavOffsets.ForeColor = System.Drawing.Color.White
        Me.tabNavOffsets.Location = New System.Drawing.Point(4, 34)
        Me.tabNavOffsets.Name = "tabNavOffsets"
        Me.tabNavOffsets.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNavOffsets.Size = New System.Drawing.Size(1242, 637)
        Me.tabNavOffsets.TabIndex = 4
        Me.tabNavOffsets.Text = "NAV OFFSETS"
        '
        'grpVRPTotal
        '
        Me.grpVRPTotal.BackColor = System.Drawing.Color.Transparent
        Me.grpVRPTotal.Controls.Add(Me.grpVRP)
        Me.grpVRPTotal.Controls.Add(Me.grpVRPPUP)
        Me.grpVRPTotal.Controls.Add(Me.grpVRPOA1)
        Me.grpVRPTotal.Controls.Add(Me.grpVRPOA2)
        Me.grpVRPTotal.ForeColor = System.Drawing.Color.White
        Me.grpVRPTotal.Location = New System.Drawing.Point(479, 51)
        Me.grpVRPTotal.Name = "grpVRPTotal"
        Me.grpVRPTotal.Size = New System.Drawing.Size(404, 408)
        Me.grpVRPTotal.TabIndex = 464
        Me.grpVRPTotal.TabStop = False
        Me.grpVRPTotal.Text = "Visual Reference Point"
        '
        'grpVRP
        '
        Me.grpVRP.BackColor = System.Drawing.Color.Transparent
        Me.grpVRP.Controls.Add(Me.numVRP_BRG_VAL)
        Me.grpVRP.Controls.Add(Me.numVRP_STPTnr)
        Me.grpVRP.Controls.Add(Me.numVRP_ELV_VAL)
        Me.grpVRP.Controls.Add(Me.numVRP_RNG_VAL)
        Me.grpVRP.Controls.Add(Me.lblVRP_ELV)
        Me.grpVRP.Controls.Add(Me.lblVRP_RNG)
        Me.grpVRP.Controls.Add(Me.lblSTPTnrVRP)
        Me.grpVRP.Controls.Add(Me.lblVRP_BRG)
        Me.grpVRP.ForeColor = System.Drawing.Color.White
        Me.grpVRP.Location = New System.Drawing.Point(19, 35)
        Me.grpVRP.Name = "grpVRP"
        Me.grpVRP.Size = New System.Drawing.Size(166, 159)
        Me.grpVRP.TabIndex = 9
        Me.grpVRP.TabStop = False
        Me.grpVRP.Text = "VRP"
        '
        'numVRP_BRG_VAL
        '
        Me.numVRP_BRG_VAL.DecimalPlaces = 1
        Me.numVRP_BRG_VAL.Location = New System.Drawing.Point(72, 57)
        Me.numVRP_BRG_VAL.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.numVRP_BRG_VAL.Name = "numVRP_BRG_VAL"
        Me.numVRP_BRG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRP_BRG_VAL.TabIndex = 468
        Me.numVRP_BRG_VAL.Tag = "21"
        Me.numVRP_BRG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRP_STPTnr
        '
        Me.numVRP_STPTnr.Location = New System.Drawing.Point(100, 25)
        Me.numVRP_STPTnr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVRP_STPTnr.Name = "numVRP_STPTnr"
        Me.numVRP_STPTnr.Size = New System.Drawing.Size(44, 26)
        Me.numVRP_STPTnr.TabIndex = 467
        Me.numVRP_STPTnr.Tag = "20"
        Me.numVRP_STPTnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRP_ELV_VAL
        '
        Me.numVRP_ELV_VAL.Location = New System.Drawing.Point(72, 121)
        Me.numVRP_ELV_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRP_ELV_VAL.Name = "numVRP_ELV_VAL"
        Me.numVRP_ELV_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRP_ELV_VAL.TabIndex = 470
        Me.numVRP_ELV_VAL.Tag = "23"
        Me.numVRP_ELV_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRP_RNG_VAL
        '
        Me.numVRP_RNG_VAL.Location = New System.Drawing.Point(72, 89)
        Me.numVRP_RNG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRP_RNG_VAL.Name = "numVRP_RNG_VAL"
        Me.numVRP_RNG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRP_RNG_VAL.TabIndex = 469
        Me.numVRP_RNG_VAL.Tag = "22"
        Me.numVRP_RNG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVRP_ELV
        '
        Me.lblVRP_ELV.AutoSize = True
        Me.lblVRP_ELV.BackColor = System.Drawing.Color.Transparent
        Me.lblVRP_ELV.ForeColor = System.Drawing.Color.White
        Me.lblVRP_ELV.Location = New System.Drawing.Point(15, 123)
        Me.lblVRP_ELV.Name = "lblVRP_ELV"
        Me.lblVRP_ELV.Size = New System.Drawing.Size(45, 19)
        Me.lblVRP_ELV.TabIndex = 3
        Me.lblVRP_ELV.Text = "ELV:"
        '
        'lblVRP_RNG
        '
        Me.lblVRP_RNG.AutoSize = True
        Me.lblVRP_RNG.BackColor = System.Drawing.Color.Transparent
        Me.lblVRP_RNG.ForeColor = System.Drawing.Color.White
        Me.lblVRP_RNG.Location = New System.Drawing.Point(15, 91)
        Me.lblVRP_RNG.Name = "lblVRP_RNG"
        Me.lblVRP_RNG.Size = New System.Drawing.Size(51, 19)
        Me.lblVRP_RNG.TabIndex = 2
        Me.lblVRP_RNG.Text = "RNG:"
        '
        'lblSTPTnrVRP
        '
        Me.lblSTPTnrVRP.AutoSize = True
        Me.lblSTPTnrVRP.BackColor = System.Drawing.Color.Transparent
        Me.lblSTPTnrVRP.ForeColor = System.Drawing.Color.White
        Me.lblSTPTnrVRP.Location = New System.Drawing.Point(15, 27)
        Me.lblSTPTnrVRP.Name = "lblSTPTnrVRP"
        Me.lblSTPTnrVRP.Size = New System.Drawing.Size(55, 19)
        Me.lblSTPTnrVRP.TabIndex = 0
        Me.lblSTPTnrVRP.Text = "STPT:"
        '
        'lblVRP_BRG
        '
        Me.lblVRP_BRG.AutoSize = True
        Me.lblVRP_BRG.BackColor = System.Drawing.Color.Transparent
        Me.lblVRP_BRG.ForeColor = System.Drawing.Color.White
        Me.lblVRP_BRG.Location = New System.Drawing.Point(15, 59)
        Me.lblVRP_BRG.Name = "lblVRP_BRG"
        Me.lblVRP_BRG.Size = New System.Drawing.Size(55, 19)
        Me.lblVRP_BRG.TabIndex = 1
        Me.lblVRP_BRG.Text = "BRG: "
        '
        'grpVRPPUP
        '
        Me.grpVRPPUP.BackColor = System.Drawing.Color.Transparent
        Me.grpVRPPUP.Controls.Add(Me.numVRPPUP_BRG_VAL)
        Me.grpVRPPUP.Controls.Add(Me.numVRPPUP_STPTnr)
        Me.grpVRPPUP.Controls.Add(Me.numVRPPUP_ELV_VAL)
        Me.grpVRPPUP.Controls.Add(Me.numVRPPUP_RNG_VAL)
        Me.grpVRPPUP.Controls.Add(Me.lblVRPPUP_ELV)
        Me.grpVRPPUP.Controls.Add(Me.lblVRPPUP_RNG)
        Me.grpVRPPUP.Controls.Add(Me.lblSTPTnr_VRPPUP)
        Me.grpVRPPUP.Controls.Add(Me.lblVRPPUP_BRG)
        Me.grpVRPPUP.ForeColor = System.Drawing.Color.White
        Me.grpVRPPUP.Location = New System.Drawing.Point(216, 35)
        Me.grpVRPPUP.Name = "grpVRPPUP"
        Me.grpVRPPUP.Size = New System.Drawing.Size(166, 159)
        Me.grpVRPPUP.TabIndex = 9
        Me.grpVRPPUP.TabStop = False
        Me.grpVRPPUP.Text = "VRP PUP"
        '
        'numVRPPUP_BRG_VAL
        '
        Me.numVRPPUP_BRG_VAL.DecimalPlaces = 1
        Me.numVRPPUP_BRG_VAL.Location = New System.Drawing.Point(72, 57)
        Me.numVRPPUP_BRG_VAL.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.numVRPPUP_BRG_VAL.Name = "numVRPPUP_BRG_VAL"
        Me.numVRPPUP_BRG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPPUP_BRG_VAL.TabIndex = 468
        Me.numVRPPUP_BRG_VAL.Tag = "25"
        Me.numVRPPUP_BRG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPPUP_STPTnr
        '
        Me.numVRPPUP_STPTnr.Location = New System.Drawing.Point(100, 25)
        Me.numVRPPUP_STPTnr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVRPPUP_STPTnr.Name = "numVRPPUP_STPTnr"
        Me.numVRPPUP_STPTnr.Size = New System.Drawing.Size(44, 26)
        Me.numVRPPUP_STPTnr.TabIndex = 467
        Me.numVRPPUP_STPTnr.Tag = "24"
        Me.numVRPPUP_STPTnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPPUP_ELV_VAL
        '
        Me.numVRPPUP_ELV_VAL.Location = New System.Drawing.Point(72, 121)
        Me.numVRPPUP_ELV_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRPPUP_ELV_VAL.Name = "numVRPPUP_ELV_VAL"
        Me.numVRPPUP_ELV_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPPUP_ELV_VAL.TabIndex = 470
        Me.numVRPPUP_ELV_VAL.Tag = "27"
        Me.numVRPPUP_ELV_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPPUP_RNG_VAL
        '
        Me.numVRPPUP_RNG_VAL.Location = New System.Drawing.Point(72, 89)
        Me.numVRPPUP_RNG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRPPUP_RNG_VAL.Name = "numVRPPUP_RNG_VAL"
        Me.numVRPPUP_RNG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPPUP_RNG_VAL.TabIndex = 469
        Me.numVRPPUP_RNG_VAL.Tag = "26"
        Me.numVRPPUP_RNG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVRPPUP_ELV
        '
        Me.lblVRPPUP_ELV.AutoSize = True
        Me.lblVRPPUP_ELV.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPPUP_ELV.ForeColor = System.Drawing.Color.White
        Me.lblVRPPUP_ELV.Location = New System.Drawing.Point(15, 123)
        Me.lblVRPPUP_ELV.Name = "lblVRPPUP_ELV"
        Me.lblVRPPUP_ELV.Size = New System.Drawing.Size(45, 19)
        Me.lblVRPPUP_ELV.TabIndex = 3
        Me.lblVRPPUP_ELV.Text = "ELV:"
        '
        'lblVRPPUP_RNG
        '
        Me.lblVRPPUP_RNG.AutoSize = True
        Me.lblVRPPUP_RNG.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPPUP_RNG.ForeColor = System.Drawing.Color.White
        Me.lblVRPPUP_RNG.Location = New System.Drawing.Point(15, 91)
        Me.lblVRPPUP_RNG.Name = "lblVRPPUP_RNG"
        Me.lblVRPPUP_RNG.Size = New System.Drawing.Size(51, 19)
        Me.lblVRPPUP_RNG.TabIndex = 2
        Me.lblVRPPUP_RNG.Text = "RNG:"
        '
        'lblSTPTnr_VRPPUP
        '
        Me.lblSTPTnr_VRPPUP.AutoSize = True
        Me.lblSTPTnr_VRPPUP.BackColor = System.Drawing.Color.Transparent
        Me.lblSTPTnr_VRPPUP.ForeColor = System.Drawing.Color.White
        Me.lblSTPTnr_VRPPUP.Location = New System.Drawing.Point(15, 27)
        Me.lblSTPTnr_VRPPUP.Name = "lblSTPTnr_VRPPUP"
        Me.lblSTPTnr_VRPPUP.Size = New System.Drawing.Size(55, 19)
        Me.lblSTPTnr_VRPPUP.TabIndex = 0
        Me.lblSTPTnr_VRPPUP.Text = "STPT:"
        '
        'lblVRPPUP_BRG
        '
        Me.lblVRPPUP_BRG.AutoSize = True
        Me.lblVRPPUP_BRG.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPPUP_BRG.ForeColor = System.Drawing.Color.White
        Me.lblVRPPUP_BRG.Location = New System.Drawing.Point(15, 59)
        Me.lblVRPPUP_BRG.Name = "lblVRPPUP_BRG"
        Me.lblVRPPUP_BRG.Size = New System.Drawing.Size(55, 19)
        Me.lblVRPPUP_BRG.TabIndex = 1
        Me.lblVRPPUP_BRG.Text = "BRG: "
        '
        'grpVRPOA1
        '
        Me.grpVRPOA1.BackColor = System.Drawing.Color.Transparent
        Me.grpVRPOA1.Controls.Add(Me.numVRPOA1_RNG_VAL)
        Me.grpVRPOA1.Controls.Add(Me.numVRPOA1_STPTnr)
        Me.grpVRPOA1.Controls.Add(Me.numVRPOA1_ELV_VAL)
        Me.grpVRPOA1.Controls.Add(Me.numVRPOA1_BRG_VAL)
        Me.grpVRPOA1.Controls.Add(Me.lblVRPOA1_ELV)
        Me.grpVRPOA1.Controls.Add(Me.lblVRPOA1_RNG)
        Me.grpVRPOA1.Controls.Add(Me.lblSTRPnrVRP_OA1)
        Me.grpVRPOA1.Controls.Add(Me.lblVRPOA1_BRG)
        Me.grpVRPOA1.ForeColor = System.Drawing.Color.White
        Me.grpVRPOA1.Location = New System.Drawing.Point(19, 208)
        Me.grpVRPOA1.Name = "grpVRPOA1"
        Me.grpVRPOA1.Size = New System.Drawing.Size(166, 159)
        Me.grpVRPOA1.TabIndex = 11
        Me.grpVRPOA1.TabStop = False
        Me.grpVRPOA1.Text = "OA1"
        '
        'numVRPOA1_RNG_VAL
        '
        Me.numVRPOA1_RNG_VAL.Location = New System.Drawing.Point(72, 57)
        Me.numVRPOA1_RNG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRPOA1_RNG_VAL.Name = "numVRPOA1_RNG_VAL"
        Me.numVRPOA1_RNG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPOA1_RNG_VAL.TabIndex = 468
        Me.numVRPOA1_RNG_VAL.Tag = "29"
        Me.numVRPOA1_RNG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPOA1_STPTnr
        '
        Me.numVRPOA1_STPTnr.Location = New System.Drawing.Point(100, 25)
        Me.numVRPOA1_STPTnr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVRPOA1_STPTnr.Name = "numVRPOA1_STPTnr"
        Me.numVRPOA1_STPTnr.Size = New System.Drawing.Size(44, 26)
        Me.numVRPOA1_STPTnr.TabIndex = 467
        Me.numVRPOA1_STPTnr.Tag = "28"
        Me.numVRPOA1_STPTnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPOA1_ELV_VAL
        '
        Me.numVRPOA1_ELV_VAL.Location = New System.Drawing.Point(72, 121)
        Me.numVRPOA1_ELV_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRPOA1_ELV_VAL.Name = "numVRPOA1_ELV_VAL"
        Me.numVRPOA1_ELV_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPOA1_ELV_VAL.TabIndex = 470
        Me.numVRPOA1_ELV_VAL.Tag = "31"
        Me.numVRPOA1_ELV_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPOA1_BRG_VAL
        '
        Me.numVRPOA1_BRG_VAL.DecimalPlaces = 1
        Me.numVRPOA1_BRG_VAL.Location = New System.Drawing.Point(72, 89)
        Me.numVRPOA1_BRG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRPOA1_BRG_VAL.Name = "numVRPOA1_BRG_VAL"
        Me.numVRPOA1_BRG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPOA1_BRG_VAL.TabIndex = 469
        Me.numVRPOA1_BRG_VAL.Tag = "30"
        Me.numVRPOA1_BRG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVRPOA1_ELV
        '
        Me.lblVRPOA1_ELV.AutoSize = True
        Me.lblVRPOA1_ELV.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPOA1_ELV.ForeColor = System.Drawing.Color.White
        Me.lblVRPOA1_ELV.Location = New System.Drawing.Point(15, 123)
        Me.lblVRPOA1_ELV.Name = "lblVRPOA1_ELV"
        Me.lblVRPOA1_ELV.Size = New System.Drawing.Size(45, 19)
        Me.lblVRPOA1_ELV.TabIndex = 3
        Me.lblVRPOA1_ELV.Text = "ELV:"
        '
        'lblVRPOA1_RNG
        '
        Me.lblVRPOA1_RNG.AutoSize = True
        Me.lblVRPOA1_RNG.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPOA1_RNG.ForeColor = System.Drawing.Color.White
        Me.lblVRPOA1_RNG.Location = New System.Drawing.Point(15, 59)
        Me.lblVRPOA1_RNG.Name = "lblVRPOA1_RNG"
        Me.lblVRPOA1_RNG.Size = New System.Drawing.Size(51, 19)
        Me.lblVRPOA1_RNG.TabIndex = 2
        Me.lblVRPOA1_RNG.Text = "RNG:"
        '
        'lblSTRPnrVRP_OA1
        '
        Me.lblSTRPnrVRP_OA1.AutoSize = True
        Me.lblSTRPnrVRP_OA1.BackColor = System.Drawing.Color.Transparent
        Me.lblSTRPnrVRP_OA1.ForeColor = System.Drawing.Color.White
        Me.lblSTRPnrVRP_OA1.Location = New System.Drawing.Point(15, 27)
        Me.lblSTRPnrVRP_OA1.Name = "lblSTRPnrVRP_OA1"
        Me.lblSTRPnrVRP_OA1.Size = New System.Drawing.Size(55, 19)
        Me.lblSTRPnrVRP_OA1.TabIndex = 0
        Me.lblSTRPnrVRP_OA1.Text = "STPT:"
        '
        'lblVRPOA1_BRG
        '
        Me.lblVRPOA1_BRG.AutoSize = True
        Me.lblVRPOA1_BRG.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPOA1_BRG.ForeColor = System.Drawing.Color.White
        Me.lblVRPOA1_BRG.Location = New System.Drawing.Point(15, 91)
        Me.lblVRPOA1_BRG.Name = "lblVRPOA1_BRG"
        Me.lblVRPOA1_BRG.Size = New System.Drawing.Size(55, 19)
        Me.lblVRPOA1_BRG.TabIndex = 1
        Me.lblVRPOA1_BRG.Text = "BRG: "
        '
        'grpVRPOA2
        '
        Me.grpVRPOA2.BackColor = System.Drawing.Color.Transparent
        Me.grpVRPOA2.Controls.Add(Me.numVRPOA2_RNG_VAL)
        Me.grpVRPOA2.Controls.Add(Me.numVRPOA2_STPTnr)
        Me.grpVRPOA2.Controls.Add(Me.numVRPOA2_ELV_VAL)
        Me.grpVRPOA2.Controls.Add(Me.numVRPOA2_BRG_VAL)
        Me.grpVRPOA2.Controls.Add(Me.lblVRPOA2_ELV)
        Me.grpVRPOA2.Controls.Add(Me.lblVRPOA2_RNG)
        Me.grpVRPOA2.Controls.Add(Me.lblSTRPnrVRP_OA2)
        Me.grpVRPOA2.Controls.Add(Me.lblVRPOA2_BRG)
        Me.grpVRPOA2.ForeColor = System.Drawing.Color.White
        Me.grpVRPOA2.Location = New System.Drawing.Point(216, 209)
        Me.grpVRPOA2.Name = "grpVRPOA2"
        Me.grpVRPOA2.Size = New System.Drawing.Size(166, 159)
        Me.grpVRPOA2.TabIndex = 12
        Me.grpVRPOA2.TabStop = False
        Me.grpVRPOA2.Text = "OA2"
        '
        'numVRPOA2_RNG_VAL
        '
        Me.numVRPOA2_RNG_VAL.Location = New System.Drawing.Point(72, 56)
        Me.numVRPOA2_RNG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRPOA2_RNG_VAL.Name = "numVRPOA2_RNG_VAL"
        Me.numVRPOA2_RNG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPOA2_RNG_VAL.TabIndex = 468
        Me.numVRPOA2_RNG_VAL.Tag = "33"
        Me.numVRPOA2_RNG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPOA2_STPTnr
        '
        Me.numVRPOA2_STPTnr.Location = New System.Drawing.Point(100, 24)
        Me.numVRPOA2_STPTnr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVRPOA2_STPTnr.Name = "numVRPOA2_STPTnr"
        Me.numVRPOA2_STPTnr.Size = New System.Drawing.Size(44, 26)
        Me.numVRPOA2_STPTnr.TabIndex = 467
        Me.numVRPOA2_STPTnr.Tag = "32"
        Me.numVRPOA2_STPTnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPOA2_ELV_VAL
        '
        Me.numVRPOA2_ELV_VAL.Location = New System.Drawing.Point(72, 120)
        Me.numVRPOA2_ELV_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRPOA2_ELV_VAL.Name = "numVRPOA2_ELV_VAL"
        Me.numVRPOA2_ELV_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPOA2_ELV_VAL.TabIndex = 470
        Me.numVRPOA2_ELV_VAL.Tag = "35"
        Me.numVRPOA2_ELV_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVRPOA2_BRG_VAL
        '
        Me.numVRPOA2_BRG_VAL.DecimalPlaces = 1
        Me.numVRPOA2_BRG_VAL.Location = New System.Drawing.Point(72, 88)
        Me.numVRPOA2_BRG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVRPOA2_BRG_VAL.Name = "numVRPOA2_BRG_VAL"
        Me.numVRPOA2_BRG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVRPOA2_BRG_VAL.TabIndex = 469
        Me.numVRPOA2_BRG_VAL.Tag = "34"
        Me.numVRPOA2_BRG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVRPOA2_ELV
        '
        Me.lblVRPOA2_ELV.AutoSize = True
        Me.lblVRPOA2_ELV.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPOA2_ELV.ForeColor = System.Drawing.Color.White
        Me.lblVRPOA2_ELV.Location = New System.Drawing.Point(15, 123)
        Me.lblVRPOA2_ELV.Name = "lblVRPOA2_ELV"
        Me.lblVRPOA2_ELV.Size = New System.Drawing.Size(45, 19)
        Me.lblVRPOA2_ELV.TabIndex = 3
        Me.lblVRPOA2_ELV.Text = "ELV:"
        '
        'lblVRPOA2_RNG
        '
        Me.lblVRPOA2_RNG.AutoSize = True
        Me.lblVRPOA2_RNG.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPOA2_RNG.ForeColor = System.Drawing.Color.White
        Me.lblVRPOA2_RNG.Location = New System.Drawing.Point(15, 59)
        Me.lblVRPOA2_RNG.Name = "lblVRPOA2_RNG"
        Me.lblVRPOA2_RNG.Size = New System.Drawing.Size(51, 19)
        Me.lblVRPOA2_RNG.TabIndex = 2
        Me.lblVRPOA2_RNG.Text = "RNG:"
        '
        'lblSTRPnrVRP_OA2
        '
        Me.lblSTRPnrVRP_OA2.AutoSize = True
        Me.lblSTRPnrVRP_OA2.BackColor = System.Drawing.Color.Transparent
        Me.lblSTRPnrVRP_OA2.ForeColor = System.Drawing.Color.White
        Me.lblSTRPnrVRP_OA2.Location = New System.Drawing.Point(15, 27)
        Me.lblSTRPnrVRP_OA2.Name = "lblSTRPnrVRP_OA2"
        Me.lblSTRPnrVRP_OA2.Size = New System.Drawing.Size(55, 19)
        Me.lblSTRPnrVRP_OA2.TabIndex = 0
        Me.lblSTRPnrVRP_OA2.Text = "STPT:"
        '
        'lblVRPOA2_BRG
        '
        Me.lblVRPOA2_BRG.AutoSize = True
        Me.lblVRPOA2_BRG.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPOA2_BRG.ForeColor = System.Drawing.Color.White
        Me.lblVRPOA2_BRG.Location = New System.Drawing.Point(15, 91)
        Me.lblVRPOA2_BRG.Name = "lblVRPOA2_BRG"
        Me.lblVRPOA2_BRG.Size = New System.Drawing.Size(55, 19)
        Me.lblVRPOA2_BRG.TabIndex = 1
        Me.lblVRPOA2_BRG.Text = "BRG: "
        '
        'grpVIPTotal
        '
        Me.grpVIPTotal.BackColor = System.Drawing.Color.Transparent
        Me.grpVIPTotal.Controls.Add(Me.grpVIP)
        Me.grpVIPTotal.Controls.Add(Me.grpVIPPUP)
        Me.grpVIPTotal.Controls.Add(Me.grpVIPOA1)
        Me.grpVIPTotal.Controls.Add(Me.grpVIPOA2)
        Me.grpVIPTotal.ForeColor = System.Drawing.Color.White
        Me.grpVIPTotal.Location = New System.Drawing.Point(28, 51)
        Me.grpVIPTotal.Name = "grpVIPTotal"
        Me.grpVIPTotal.Size = New System.Drawing.Size(404, 408)
        Me.grpVIPTotal.TabIndex = 463
        Me.grpVIPTotal.TabStop = False
        Me.grpVIPTotal.Text = "Visual Initial Point"
        '
        'grpVIP
        '
        Me.grpVIP.BackColor = System.Drawing.Color.Transparent
        Me.grpVIP.Controls.Add(Me.lblVIP_ELV)
        Me.grpVIP.Controls.Add(Me.lblVIP_RNG)
        Me.grpVIP.Controls.Add(Me.lblSTPTnrVIP)
        Me.grpVIP.Controls.Add(Me.lblVIP_BRG)
        Me.grpVIP.Controls.Add(Me.numVIP_BRG_VAL)
        Me.grpVIP.Controls.Add(Me.numVIP_STPTnr)
        Me.grpVIP.Controls.Add(Me.numVIP_ELV_VAL)
        Me.grpVIP.Controls.Add(Me.numVIP_RNG_VAL)
        Me.grpVIP.ForeColor = System.Drawing.Color.White
        Me.grpVIP.Location = New System.Drawing.Point(19, 35)
        Me.grpVIP.Name = "grpVIP"
        Me.grpVIP.Size = New System.Drawing.Size(166, 159)
        Me.grpVIP.TabIndex = 2
        Me.grpVIP.TabStop = False
        Me.grpVIP.Text = "VIP"
        '
        'lblVIP_ELV
        '
        Me.lblVIP_ELV.AutoSize = True
        Me.lblVIP_ELV.BackColor = System.Drawing.Color.Transparent
        Me.lblVIP_ELV.ForeColor = System.Drawing.Color.White
        Me.lblVIP_ELV.Location = New System.Drawing.Point(15, 123)
        Me.lblVIP_ELV.Name = "lblVIP_ELV"
        Me.lblVIP_ELV.Size = New System.Drawing.Size(45, 19)
        Me.lblVIP_ELV.TabIndex = 3
        Me.lblVIP_ELV.Text = "ELV:"
        '
        'lblVIP_RNG
        '
        Me.lblVIP_RNG.AutoSize = True
        Me.lblVIP_RNG.BackColor = System.Drawing.Color.Transparent
        Me.lblVIP_RNG.ForeColor = System.Drawing.Color.White
        Me.lblVIP_RNG.Location = New System.Drawing.Point(15, 91)
        Me.lblVIP_RNG.Name = "lblVIP_RNG"
        Me.lblVIP_RNG.Size = New System.Drawing.Size(51, 19)
        Me.lblVIP_RNG.TabIndex = 2
        Me.lblVIP_RNG.Text = "RNG:"
        '
        'lblSTPTnrVIP
        '
        Me.lblSTPTnrVIP.AutoSize = True
        Me.lblSTPTnrVIP.BackColor = System.Drawing.Color.Transparent
        Me.lblSTPTnrVIP.ForeColor = System.Drawing.Color.White
        Me.lblSTPTnrVIP.Location = New System.Drawing.Point(15, 27)
        Me.lblSTPTnrVIP.Name = "lblSTPTnrVIP"
        Me.lblSTPTnrVIP.Size = New System.Drawing.Size(55, 19)
        Me.lblSTPTnrVIP.TabIndex = 0
        Me.lblSTPTnrVIP.Text = "STPT:"
        '
        'lblVIP_BRG
        '
        Me.lblVIP_BRG.AutoSize = True
        Me.lblVIP_BRG.BackColor = System.Drawing.Color.Transparent
        Me.lblVIP_BRG.ForeColor = System.Drawing.Color.White
        Me.lblVIP_BRG.Location = New System.Drawing.Point(15, 59)
        Me.lblVIP_BRG.Name = "lblVIP_BRG"
        Me.lblVIP_BRG.Size = New System.Drawing.Size(55, 19)
        Me.lblVIP_BRG.TabIndex = 1
        Me.lblVIP_BRG.Text = "BRG: "
        '
        'numVIP_BRG_VAL
        '
        Me.numVIP_BRG_VAL.DecimalPlaces = 1
        Me.numVIP_BRG_VAL.Location = New System.Drawing.Point(72, 57)
        Me.numVIP_BRG_VAL.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.numVIP_BRG_VAL.Name = "numVIP_BRG_VAL"
        Me.numVIP_BRG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIP_BRG_VAL.TabIndex = 464
        Me.numVIP_BRG_VAL.Tag = "2"
        Me.numVIP_BRG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIP_STPTnr
        '
        Me.numVIP_STPTnr.Location = New System.Drawing.Point(100, 25)
        Me.numVIP_STPTnr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVIP_STPTnr.Name = "numVIP_STPTnr"
        Me.numVIP_STPTnr.Size = New System.Drawing.Size(44, 26)
        Me.numVIP_STPTnr.TabIndex = 463
        Me.numVIP_STPTnr.Tag = "1"
        Me.numVIP_STPTnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIP_ELV_VAL
        '
        Me.numVIP_ELV_VAL.Location = New System.Drawing.Point(72, 121)
        Me.numVIP_ELV_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIP_ELV_VAL.Name = "numVIP_ELV_VAL"
        Me.numVIP_ELV_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIP_ELV_VAL.TabIndex = 466
        Me.numVIP_ELV_VAL.Tag = "4"
        Me.numVIP_ELV_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIP_RNG_VAL
        '
        Me.numVIP_RNG_VAL.Location = New System.Drawing.Point(72, 89)
        Me.numVIP_RNG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIP_RNG_VAL.Name = "numVIP_RNG_VAL"
        Me.numVIP_RNG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIP_RNG_VAL.TabIndex = 465
        Me.numVIP_RNG_VAL.Tag = "3"
        Me.numVIP_RNG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpVIPPUP
        '
        Me.grpVIPPUP.BackColor = System.Drawing.Color.Transparent
        Me.grpVIPPUP.Controls.Add(Me.numVIPPUP_BRG_VAL)
        Me.grpVIPPUP.Controls.Add(Me.numVIPPUP_STPTnr)
        Me.grpVIPPUP.Controls.Add(Me.numVIPPUP_ELV_VAL)
        Me.grpVIPPUP.Controls.Add(Me.numVIPPUP_RNG_VAL)
        Me.grpVIPPUP.Controls.Add(Me.lblVIPPUP_ELV)
        Me.grpVIPPUP.Controls.Add(Me.lblVIPPUP_RNG)
        Me.grpVIPPUP.Controls.Add(Me.lblSTPTnrVIPPUP)
        Me.grpVIPPUP.Controls.Add(Me.lblVIPPUP_BRG)
        Me.grpVIPPUP.ForeColor = System.Drawing.Color.White
        Me.grpVIPPUP.Location = New System.Drawing.Point(216, 35)
        Me.grpVIPPUP.Name = "grpVIPPUP"
        Me.grpVIPPUP.Size = New System.Drawing.Size(166, 159)
        Me.grpVIPPUP.TabIndex = 8
        Me.grpVIPPUP.TabStop = False
        Me.grpVIPPUP.Text = "VIP PUP"
        '
        'numVIPPUP_BRG_VAL
        '
        Me.numVIPPUP_BRG_VAL.DecimalPlaces = 1
        Me.numVIPPUP_BRG_VAL.Location = New System.Drawing.Point(72, 57)
        Me.numVIPPUP_BRG_VAL.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.numVIPPUP_BRG_VAL.Name = "numVIPPUP_BRG_VAL"
        Me.numVIPPUP_BRG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPPUP_BRG_VAL.TabIndex = 468
        Me.numVIPPUP_BRG_VAL.Tag = "6"
        Me.numVIPPUP_BRG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPPUP_STPTnr
        '
        Me.numVIPPUP_STPTnr.Location = New System.Drawing.Point(100, 25)
        Me.numVIPPUP_STPTnr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVIPPUP_STPTnr.Name = "numVIPPUP_STPTnr"
        Me.numVIPPUP_STPTnr.Size = New System.Drawing.Size(44, 26)
        Me.numVIPPUP_STPTnr.TabIndex = 467
        Me.numVIPPUP_STPTnr.Tag = "5"
        Me.numVIPPUP_STPTnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPPUP_ELV_VAL
        '
        Me.numVIPPUP_ELV_VAL.Location = New System.Drawing.Point(72, 121)
        Me.numVIPPUP_ELV_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIPPUP_ELV_VAL.Name = "numVIPPUP_ELV_VAL"
        Me.numVIPPUP_ELV_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPPUP_ELV_VAL.TabIndex = 470
        Me.numVIPPUP_ELV_VAL.Tag = "8"
        Me.numVIPPUP_ELV_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPPUP_RNG_VAL
        '
        Me.numVIPPUP_RNG_VAL.Location = New System.Drawing.Point(72, 89)
        Me.numVIPPUP_RNG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIPPUP_RNG_VAL.Name = "numVIPPUP_RNG_VAL"
        Me.numVIPPUP_RNG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPPUP_RNG_VAL.TabIndex = 469
        Me.numVIPPUP_RNG_VAL.Tag = "7"
        Me.numVIPPUP_RNG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVIPPUP_ELV
        '
        Me.lblVIPPUP_ELV.AutoSize = True
        Me.lblVIPPUP_ELV.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPPUP_ELV.ForeColor = System.Drawing.Color.White
        Me.lblVIPPUP_ELV.Location = New System.Drawing.Point(15, 123)
        Me.lblVIPPUP_ELV.Name = "lblVIPPUP_ELV"
        Me.lblVIPPUP_ELV.Size = New System.Drawing.Size(45, 19)
        Me.lblVIPPUP_ELV.TabIndex = 3
        Me.lblVIPPUP_ELV.Text = "ELV:"
        '
        'lblVIPPUP_RNG
        '
        Me.lblVIPPUP_RNG.AutoSize = True
        Me.lblVIPPUP_RNG.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPPUP_RNG.ForeColor = System.Drawing.Color.White
        Me.lblVIPPUP_RNG.Location = New System.Drawing.Point(15, 91)
        Me.lblVIPPUP_RNG.Name = "lblVIPPUP_RNG"
        Me.lblVIPPUP_RNG.Size = New System.Drawing.Size(51, 19)
        Me.lblVIPPUP_RNG.TabIndex = 2
        Me.lblVIPPUP_RNG.Text = "RNG:"
        '
        'lblSTPTnrVIPPUP
        '
        Me.lblSTPTnrVIPPUP.AutoSize = True
        Me.lblSTPTnrVIPPUP.BackColor = System.Drawing.Color.Transparent
        Me.lblSTPTnrVIPPUP.ForeColor = System.Drawing.Color.White
        Me.lblSTPTnrVIPPUP.Location = New System.Drawing.Point(15, 31)
        Me.lblSTPTnrVIPPUP.Name = "lblSTPTnrVIPPUP"
        Me.lblSTPTnrVIPPUP.Size = New System.Drawing.Size(55, 19)
        Me.lblSTPTnrVIPPUP.TabIndex = 0
        Me.lblSTPTnrVIPPUP.Text = "STPT:"
        '
        'lblVIPPUP_BRG
        '
        Me.lblVIPPUP_BRG.AutoSize = True
        Me.lblVIPPUP_BRG.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPPUP_BRG.ForeColor = System.Drawing.Color.White
        Me.lblVIPPUP_BRG.Location = New System.Drawing.Point(15, 59)
        Me.lblVIPPUP_BRG.Name = "lblVIPPUP_BRG"
        Me.lblVIPPUP_BRG.Size = New System.Drawing.Size(55, 19)
        Me.lblVIPPUP_BRG.TabIndex = 1
        Me.lblVIPPUP_BRG.Text = "BRG: "
        '
        'grpVIPOA1
        '
        Me.grpVIPOA1.BackColor = System.Drawing.Color.Transparent
        Me.grpVIPOA1.Controls.Add(Me.numVIPOA1_RNG_VAL)
        Me.grpVIPOA1.Controls.Add(Me.numVIPOA1_STPTnr)
        Me.grpVIPOA1.Controls.Add(Me.numVIPOA1_ELV_VAL)
        Me.grpVIPOA1.Controls.Add(Me.numVIPOA1_BRG_VAL)
        Me.grpVIPOA1.Controls.Add(Me.lblVIPOA1_ELV)
        Me.grpVIPOA1.Controls.Add(Me.lblVIPOA1_RNG)
        Me.grpVIPOA1.Controls.Add(Me.lblSTRPnrVIP_OA1)
        Me.grpVIPOA1.Controls.Add(Me.lblVIPOA1_BRG)
        Me.grpVIPOA1.ForeColor = System.Drawing.Color.White
        Me.grpVIPOA1.Location = New System.Drawing.Point(19, 208)
        Me.grpVIPOA1.Name = "grpVIPOA1"
        Me.grpVIPOA1.Size = New System.Drawing.Size(166, 159)
        Me.grpVIPOA1.TabIndex = 9
        Me.grpVIPOA1.TabStop = False
        Me.grpVIPOA1.Text = "OA1"
        '
        'numVIPOA1_RNG_VAL
        '
        Me.numVIPOA1_RNG_VAL.Location = New System.Drawing.Point(72, 57)
        Me.numVIPOA1_RNG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIPOA1_RNG_VAL.Name = "numVIPOA1_RNG_VAL"
        Me.numVIPOA1_RNG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPOA1_RNG_VAL.TabIndex = 472
        Me.numVIPOA1_RNG_VAL.Tag = "10"
        Me.numVIPOA1_RNG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPOA1_STPTnr
        '
        Me.numVIPOA1_STPTnr.Location = New System.Drawing.Point(100, 25)
        Me.numVIPOA1_STPTnr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVIPOA1_STPTnr.Name = "numVIPOA1_STPTnr"
        Me.numVIPOA1_STPTnr.Size = New System.Drawing.Size(44, 26)
        Me.numVIPOA1_STPTnr.TabIndex = 471
        Me.numVIPOA1_STPTnr.Tag = "9"
        Me.numVIPOA1_STPTnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPOA1_ELV_VAL
        '
        Me.numVIPOA1_ELV_VAL.Location = New System.Drawing.Point(72, 121)
        Me.numVIPOA1_ELV_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIPOA1_ELV_VAL.Name = "numVIPOA1_ELV_VAL"
        Me.numVIPOA1_ELV_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPOA1_ELV_VAL.TabIndex = 474
        Me.numVIPOA1_ELV_VAL.Tag = "12"
        Me.numVIPOA1_ELV_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPOA1_BRG_VAL
        '
        Me.numVIPOA1_BRG_VAL.DecimalPlaces = 1
        Me.numVIPOA1_BRG_VAL.Location = New System.Drawing.Point(72, 89)
        Me.numVIPOA1_BRG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIPOA1_BRG_VAL.Name = "numVIPOA1_BRG_VAL"
        Me.numVIPOA1_BRG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPOA1_BRG_VAL.TabIndex = 473
        Me.numVIPOA1_BRG_VAL.Tag = "11"
        Me.numVIPOA1_BRG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVIPOA1_ELV
        '
        Me.lblVIPOA1_ELV.AutoSize = True
        Me.lblVIPOA1_ELV.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPOA1_ELV.ForeColor = System.Drawing.Color.White
        Me.lblVIPOA1_ELV.Location = New System.Drawing.Point(15, 123)
        Me.lblVIPOA1_ELV.Name = "lblVIPOA1_ELV"
        Me.lblVIPOA1_ELV.Size = New System.Drawing.Size(45, 19)
        Me.lblVIPOA1_ELV.TabIndex = 3
        Me.lblVIPOA1_ELV.Text = "ELV:"
        '
        'lblVIPOA1_RNG
        '
        Me.lblVIPOA1_RNG.AutoSize = True
        Me.lblVIPOA1_RNG.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPOA1_RNG.ForeColor = System.Drawing.Color.White
        Me.lblVIPOA1_RNG.Location = New System.Drawing.Point(15, 59)
        Me.lblVIPOA1_RNG.Name = "lblVIPOA1_RNG"
        Me.lblVIPOA1_RNG.Size = New System.Drawing.Size(51, 19)
        Me.lblVIPOA1_RNG.TabIndex = 2
        Me.lblVIPOA1_RNG.Text = "RNG:"
        '
        'lblSTRPnrVIP_OA1
        '
        Me.lblSTRPnrVIP_OA1.AutoSize = True
        Me.lblSTRPnrVIP_OA1.BackColor = System.Drawing.Color.Transparent
        Me.lblSTRPnrVIP_OA1.ForeColor = System.Drawing.Color.White
        Me.lblSTRPnrVIP_OA1.Location = New System.Drawing.Point(15, 27)
        Me.lblSTRPnrVIP_OA1.Name = "lblSTRPnrVIP_OA1"
        Me.lblSTRPnrVIP_OA1.Size = New System.Drawing.Size(55, 19)
        Me.lblSTRPnrVIP_OA1.TabIndex = 0
        Me.lblSTRPnrVIP_OA1.Text = "STPT:"
        '
        'lblVIPOA1_BRG
        '
        Me.lblVIPOA1_BRG.AutoSize = True
        Me.lblVIPOA1_BRG.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPOA1_BRG.ForeColor = System.Drawing.Color.White
        Me.lblVIPOA1_BRG.Location = New System.Drawing.Point(15, 91)
        Me.lblVIPOA1_BRG.Name = "lblVIPOA1_BRG"
        Me.lblVIPOA1_BRG.Size = New System.Drawing.Size(55, 19)
        Me.lblVIPOA1_BRG.TabIndex = 1
        Me.lblVIPOA1_BRG.Text = "BRG: "
        '
        'grpVIPOA2
        '
        Me.grpVIPOA2.BackColor = System.Drawing.Color.Transparent
        Me.grpVIPOA2.Controls.Add(Me.numVIPOA2_RNG_VAL)
        Me.grpVIPOA2.Controls.Add(Me.numVIPOA2_STPTnr)
        Me.grpVIPOA2.Controls.Add(Me.numVIPOA2_ELV_VAL)
        Me.grpVIPOA2.Controls.Add(Me.numVIPOA2_BRG_VAL)
        Me.grpVIPOA2.Controls.Add(Me.lblVIPOA2_ELV)
        Me.grpVIPOA2.Controls.Add(Me.lblVIPOA2_RNG)
        Me.grpVIPOA2.Controls.Add(Me.lblSTRPnrVIP_OA2)
        Me.grpVIPOA2.Controls.Add(Me.lblVIPOA2_BRG)
        Me.grpVIPOA2.ForeColor = System.Drawing.Color.White
        Me.grpVIPOA2.Location = New System.Drawing.Point(216, 209)
        Me.grpVIPOA2.Name = "grpVIPOA2"
        Me.grpVIPOA2.Size = New System.Drawing.Size(166, 159)
        Me.grpVIPOA2.TabIndex = 10
        Me.grpVIPOA2.TabStop = False
        Me.grpVIPOA2.Text = "OA2"
        '
        'numVIPOA2_RNG_VAL
        '
        Me.numVIPOA2_RNG_VAL.Location = New System.Drawing.Point(72, 56)
        Me.numVIPOA2_RNG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIPOA2_RNG_VAL.Name = "numVIPOA2_RNG_VAL"
        Me.numVIPOA2_RNG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPOA2_RNG_VAL.TabIndex = 472
        Me.numVIPOA2_RNG_VAL.Tag = "14"
        Me.numVIPOA2_RNG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPOA2_STPTnr
        '
        Me.numVIPOA2_STPTnr.Location = New System.Drawing.Point(100, 24)
        Me.numVIPOA2_STPTnr.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVIPOA2_STPTnr.Name = "numVIPOA2_STPTnr"
        Me.numVIPOA2_STPTnr.Size = New System.Drawing.Size(44, 26)
        Me.numVIPOA2_STPTnr.TabIndex = 471
        Me.numVIPOA2_STPTnr.Tag = "13"
        Me.numVIPOA2_STPTnr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPOA2_ELV_VAL
        '
        Me.numVIPOA2_ELV_VAL.Location = New System.Drawing.Point(72, 120)
        Me.numVIPOA2_ELV_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIPOA2_ELV_VAL.Name = "numVIPOA2_ELV_VAL"
        Me.numVIPOA2_ELV_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPOA2_ELV_VAL.TabIndex = 474
        Me.numVIPOA2_ELV_VAL.Tag = "16"
        Me.numVIPOA2_ELV_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVIPOA2_BRG_VAL
        '
        Me.numVIPOA2_BRG_VAL.DecimalPlaces = 1
        Me.numVIPOA2_BRG_VAL.Location = New System.Drawing.Point(72, 88)
        Me.numVIPOA2_BRG_VAL.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numVIPOA2_BRG_VAL.Name = "numVIPOA2_BRG_VAL"
        Me.numVIPOA2_BRG_VAL.Size = New System.Drawing.Size(72, 26)
        Me.numVIPOA2_BRG_VAL.TabIndex = 473
        Me.numVIPOA2_BRG_VAL.Tag = "15"
        Me.numVIPOA2_BRG_VAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVIPOA2_ELV
        '
        Me.lblVIPOA2_ELV.AutoSize = True
        Me.lblVIPOA2_ELV.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPOA2_ELV.ForeColor = System.Drawing.Color.White
        Me.lblVIPOA2_ELV.Location = New System.Drawing.Point(15, 123)
        Me.lblVIPOA2_ELV.Name = "lblVIPOA2_ELV"
        Me.lblVIPOA2_ELV.Size = New System.Drawing.Size(45, 19)
        Me.lblVIPOA2_ELV.TabIndex = 3
        Me.lblVIPOA2_ELV.Text = "ELV:"
        '
        'lblVIPOA2_RNG
        '
        Me.lblVIPOA2_RNG.AutoSize = True
        Me.lblVIPOA2_RNG.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPOA2_RNG.ForeColor = System.Drawing.Color.White
        Me.lblVIPOA2_RNG.Location = New System.Drawing.Point(15, 59)
        Me.lblVIPOA2_RNG.Name = "lblVIPOA2_RNG"
        Me.lblVIPOA2_RNG.Size = New System.Drawing.Size(51, 19)
        Me.lblVIPOA2_RNG.TabIndex = 2
        Me.lblVIPOA2_RNG.Text = "RNG:"
        '
        'lblSTRPnrVIP_OA2
        '
        Me.lblSTRPnrVIP_OA2.AutoSize = True
        Me.lblSTRPnrVIP_OA2.BackColor = System.Drawing.Color.Transparent
        Me.lblSTRPnrVIP_OA2.ForeColor = System.Drawing.Color.White
        Me.lblSTRPnrVIP_OA2.Location = New System.Drawing.Point(15, 31)
        Me.lblSTRPnrVIP_OA2.Name = "lblSTRPnrVIP_OA2"
        Me.lblSTRPnrVIP_OA2.Size = New System.Drawing.Size(55, 19)
        Me.lblSTRPnrVIP_OA2.TabIndex = 0
        Me.lblSTRPnrVIP_OA2.Text = "STPT:"
        '
        'lblVIPOA2_BRG
        '
        Me.lblVIPOA2_BRG.AutoSize = True
        Me.lblVIPOA2_BRG.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPOA2_BRG.ForeColor = System.Drawing.Color.White
        Me.lblVIPOA2_BRG.Location = New System.Drawing.Point(15, 91)
        Me.lblVIPOA2_BRG.Name = "lblVIPOA2_BRG"
        Me.lblVIPOA2_BRG.Size = New System.Drawing.Size(55, 19)
        Me.lblVIPOA2_BRG.TabIndex = 1
        Me.lblVIPOA2_BRG.Text = "BRG: "
        '
        'pnlOffsetRed
        '
        Me.pnlOffsetRed.BackgroundImage = CType(resources.GetObject("pnlOffsetRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlOffsetRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlOffsetRed.Location = New System.Drawing.Point(668, 560)
        Me.pnlOffsetRed.Name = "pnlOffsetRed"
        Me.pnlOffsetRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlOffsetRed.TabIndex = 461
        '
        'btnSaveDtcNavOffset
        '
        Me.btnSaveDtcNavOffset.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcNavOffset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcNavOffset.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcNavOffset.Location = New System.Drawing.Point(550, 552)
        Me.btnSaveDtcNavOffset.Name = "btnSaveDtcNavOffset"
        Me.btnSaveDtcNavOffset.Size = New System.Drawing.Size(112, 30)
        Me.btnSaveDtcNavOffset.TabIndex = 458
        Me.btnSaveDtcNavOffset.Text = "Save DTC"
        Me.btnSaveDtcNavOffset.UseVisualStyleBackColor = False
        '
        'grpOffsetSelections
        '
        Me.grpOffsetSelections.BackColor = System.Drawing.Color.Transparent
        Me.grpOffsetSelections.Controls.Add(Me.btnNone)
        Me.grpOffsetSelections.Controls.Add(Me.btnTOSS)
        Me.grpOffsetSelections.Controls.Add(Me.btnHADB)
        Me.grpOffsetSelections.Controls.Add(Me.btnPopUp)
        Me.grpOffsetSelections.Controls.Add(Me.lblCallsignNav)
        Me.grpOffsetSelections.Controls.Add(Me.pnlRefRight)
        Me.grpOffsetSelections.Controls.Add(Me.lblOff)
        Me.grpOffsetSelections.Controls.Add(Me.lblReference)
        Me.grpOffsetSelections.Controls.Add(Me.lblRefDown)
        Me.grpOffsetSelections.Controls.Add(Me.lblRefUp)
        Me.grpOffsetSelections.Controls.Add(Me.pnlRefCenter)
        Me.grpOffsetSelections.Controls.Add(Me.pnlRefLeft)
        Me.grpOffsetSelections.ForeColor = System.Drawing.Color.White
        Me.grpOffsetSelections.Location = New System.Drawing.Point(920, 51)
        Me.grpOffsetSelections.Name = "grpOffsetSelections"
        Me.grpOffsetSelections.Size = New System.Drawing.Size(283, 408)
        Me.grpOffsetSelections.TabIndex = 453
        Me.grpOffsetSelections.TabStop = False
        Me.grpOffsetSelections.Text = "Settings"
        '
        'btnNone
        '
        Me.btnNone.BackColor = System.Drawing.Color.Silver
        Me.btnNone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNone.ForeColor = System.Drawing.Color.Black
        Me.btnNone.Location = New System.Drawing.Point(100, 245)
        Me.btnNone.Name = "btnNone"
        Me.btnNone.Size = New System.Drawing.Size(95, 27)
        Me.btnNone.TabIndex = 459
        Me.btnNone.Text = "None"
        Me.btnNone.UseVisualStyleBackColor = False
        '
        'btnTOSS
        '
        Me.btnTOSS.BackColor = System.Drawing.Color.Silver
        Me.btnTOSS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTOSS.ForeColor = System.Drawing.Color.Black
        Me.btnTOSS.Location = New System.Drawing.Point(100, 344)
        Me.btnTOSS.Name = "btnTOSS"
        Me.btnTOSS.Size = New System.Drawing.Size(95, 27)
        Me.btnTOSS.TabIndex = 458
        Me.btnTOSS.Text = "TOSS"
        Me.btnTOSS.UseVisualStyleBackColor = False
        '
        'btnHADB
        '
        Me.btnHADB.BackColor = System.Drawing.Color.Silver
        Me.btnHADB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHADB.ForeColor = System.Drawing.Color.Black
        Me.btnHADB.Location = New System.Drawing.Point(100, 311)
        Me.btnHADB.Name = "btnHADB"
        Me.btnHADB.Size = New System.Drawing.Size(95, 27)
        Me.btnHADB.TabIndex = 457
        Me.btnHADB.Text = "HADB"
        Me.btnHADB.UseVisualStyleBackColor = False
        '
        'btnPopUp
        '
        Me.btnPopUp.BackColor = System.Drawing.Color.Silver
        Me.btnPopUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPopUp.ForeColor = System.Drawing.Color.Black
        Me.btnPopUp.Location = New System.Drawing.Point(100, 278)
        Me.btnPopUp.Name = "btnPopUp"
        Me.btnPopUp.Size = New System.Drawing.Size(95, 27)
        Me.btnPopUp.TabIndex = 456
        Me.btnPopUp.Text = "Pop Up"
        Me.btnPopUp.UseVisualStyleBackColor = False
        '
        'lblCallsignNav
        '
        Me.lblCallsignNav.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignNav.ForeColor = System.Drawing.Color.White
        Me.lblCallsignNav.Location = New System.Drawing.Point(17, 54)
        Me.lblCallsignNav.Name = "lblCallsignNav"
        Me.lblCallsignNav.Size = New System.Drawing.Size(243, 19)
        Me.lblCallsignNav.TabIndex = 454
        Me.lblCallsignNav.Text = "No Callsign file loaded"
        '
        'pnlRefRight
        '
        Me.pnlRefRight.BackColor = System.Drawing.Color.Transparent
        Me.pnlRefRight.BackgroundImage = CType(resources.GetObject("pnlRefRight.BackgroundImage"), System.Drawing.Image)
        Me.pnlRefRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRefRight.Location = New System.Drawing.Point(115, 155)
        Me.pnlRefRight.Name = "pnlRefRight"
        Me.pnlRefRight.Size = New System.Drawing.Size(62, 57)
        Me.pnlRefRight.TabIndex = 150
        '
        'lblOff
        '
        Me.lblOff.AutoSize = True
        Me.lblOff.BackColor = System.Drawing.Color.Transparent
        Me.lblOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblOff.Location = New System.Drawing.Point(137, 139)
        Me.lblOff.Name = "lblOff"
        Me.lblOff.Size = New System.Drawing.Size(23, 14)
        Me.lblOff.TabIndex = 149
        Me.lblOff.Text = "Off"
        '
        'lblReference
        '
        Me.lblReference.AutoSize = True
        Me.lblReference.BackColor = System.Drawing.Color.Transparent
        Me.lblReference.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblReference.Location = New System.Drawing.Point(101, 116)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(87, 19)
        Me.lblReference.TabIndex = 148
        Me.lblReference.Text = "Reference"
        '
        'lblRefDown
        '
        Me.lblRefDown.AutoSize = True
        Me.lblRefDown.BackColor = System.Drawing.Color.Transparent
        Me.lblRefDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRefDown.Location = New System.Drawing.Point(179, 158)
        Me.lblRefDown.Name = "lblRefDown"
        Me.lblRefDown.Size = New System.Drawing.Size(29, 14)
        Me.lblRefDown.TabIndex = 147
        Me.lblRefDown.Text = "VRP"
        '
        'lblRefUp
        '
        Me.lblRefUp.AutoSize = True
        Me.lblRefUp.BackColor = System.Drawing.Color.Transparent
        Me.lblRefUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRefUp.Location = New System.Drawing.Point(88, 158)
        Me.lblRefUp.Name = "lblRefUp"
        Me.lblRefUp.Size = New System.Drawing.Size(25, 14)
        Me.lblRefUp.TabIndex = 146
        Me.lblRefUp.Text = "VIP"
        '
        'pnlRefCenter
        '
        Me.pnlRefCenter.BackColor = System.Drawing.Color.Transparent
        Me.pnlRefCenter.BackgroundImage = CType(resources.GetObject("pnlRefCenter.BackgroundImage"), System.Drawing.Image)
        Me.pnlRefCenter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRefCenter.Location = New System.Drawing.Point(115, 155)
        Me.pnlRefCenter.Name = "pnlRefCenter"
        Me.pnlRefCenter.Size = New System.Drawing.Size(62, 57)
        Me.pnlRefCenter.TabIndex = 145
        '
        'pnlRefLeft
        '
        Me.pnlRefLeft.BackColor = System.Drawing.Color.Transparent
        Me.pnlRefLeft.BackgroundImage = CType(resources.GetObject("pnlRefLeft.BackgroundImage"), System.Drawing.Image)
        Me.pnlRefLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRefLeft.Location = New System.Drawing.Point(115, 155)
        Me.pnlRefLeft.Name = "pnlRefLeft"
        Me.pnlRefLeft.Size = New System.Drawing.Size(62, 57)
        Me.pnlRefLeft.TabIndex = 144
        '
        'lblNotice
        '
        Me.lblNotice.BackColor = System.Drawing.Color.Transparent
        Me.lblNotice.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblNotice.ForeColor = System.Drawing.Color.White
        Me.lblNotice.Location = New System.Drawing.Point(330, 16)
        Me.lblNotice.Name = "lblNotice"
        Me.lblNotice.Size = New System.Drawing.Size(250, 32)
        Me.lblNotice.TabIndex = 452
        Me.lblNotice.Text = "For Pop Up only"
        Me.lblNotice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNotice.Visible = False
        '
        'lblNavOffsets
        '
        Me.lblNavOffsets.BackColor = System.Drawing.Color.Transparent
        Me.lblNavOffsets.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblNavOffsets.ForeColor = System.Drawing.Color.White
        Me.lblNavOffsets.Location = New System.Drawing.Point(930, 16)
        Me.lblNavOffsets.Name = "lblNavOffsets"
        Me.lblNavOffsets.Size = New System.Drawing.Size(250, 32)
        Me.lblNavOffsets.TabIndex = 447
        Me.lblNavOffsets.Text = "Campaign Offsets"
        Me.lblNavOffsets.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlOffsetGreen
        '
        Me.pnlOffsetGreen.BackgroundImage = CType(resources.GetObject("pnlOffsetGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlOffsetGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlOffsetGreen.Location = New System.Drawing.Point(668, 560)
        Me.pnlOffsetGreen.Name = "pnlOffsetGreen"
        Me.pnlOffsetGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlOffsetGreen.TabIndex = 462
        '
        'tabSystems
        '
        Me.tabSystems.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabSystems.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabSystems.Controls.Add(Me.grpDed)
        Me.tabSystems.Controls.Add(Me.grpSnsrPwr)
        Me.tabSystems.Controls.Add(Me.pnlSystemGreen)
        Me.tabSystems.Controls.Add(Me.btnSaveDtcSys)
        Me.tabSystems.Controls.Add(Me.grpLaser)
        Me.tabSystems.Controls.Add(Me.grpMiscPanel)
        Me.tabSystems.Controls.Add(Me.grpQuickSystem)
        Me.tabSystems.Controls.Add(Me.grpBackup_SYS)
        Me.tabSystems.Controls.Add(Me.lblCallsignSys)
        Me.tabSystems.Controls.Add(Me.grpWingSpans)
        Me.tabSystems.Controls.Add(Me.grpViews)
        Me.tabSystems.Controls.Add(Me.grpICP)
        Me.tabSystems.Controls.Add(Me.grpHUD)
        Me.tabSystems.Controls.Add(Me.pnlSystemRed)
        Me.tabSystems.Location = New System.Drawing.Point(4, 34)
        Me.tabSystems.Name = "tabSystems"
        Me.tabSystems.Size = New System.Drawing.Size(1242, 637)
        Me.tabSystems.TabIndex = 5
        Me.tabSystems.Text = "SYSTEMS"
        '
        'grpDed
        '
        Me.grpDed.BackColor = System.Drawing.Color.Transparent
        Me.grpDed.Controls.Add(Me.chbIntLghtIncl)
        Me.grpDed.Controls.Add(Me.cboDedBrt)
        Me.grpDed.Controls.Add(Me.lblDedBrt)
        Me.grpDed.ForeColor = System.Drawing.Color.White
        Me.grpDed.Location = New System.Drawing.Point(705, 390)
        Me.grpDed.Name = "grpDed"
        Me.grpDed.Size = New System.Drawing.Size(280, 125)
        Me.grpDed.TabIndex = 453
        Me.grpDed.TabStop = False
        Me.grpDed.Text = "INT Lighting Panel"
        '
        'chbIntLghtIncl
        '
        Me.chbIntLghtIncl.AutoSize = True
        Me.chbIntLghtIncl.Location = New System.Drawing.Point(37, 25)
        Me.chbIntLghtIncl.Name = "chbIntLghtIncl"
        Me.chbIntLghtIncl.Size = New System.Drawing.Size(140, 23)
        Me.chbIntLghtIncl.TabIndex = 77
        Me.chbIntLghtIncl.Text = "Include in DTC"
        Me.chbIntLghtIncl.UseVisualStyleBackColor = True
        '
        'cboDedBrt
        '
        Me.cboDedBrt.FormattingEnabled = True
        Me.cboDedBrt.Items.AddRange(New Object() {"BRT", "DIM", "OFF"})
        Me.cboDedBrt.Location = New System.Drawing.Point(139, 57)
        Me.cboDedBrt.Name = "cboDedBrt"
        Me.cboDedBrt.Size = New System.Drawing.Size(68, 27)
        Me.cboDedBrt.TabIndex = 74
        '
        'lblDedBrt
        '
        Me.lblDedBrt.AutoSize = True
        Me.lblDedBrt.Location = New System.Drawing.Point(33, 60)
        Me.lblDedBrt.Name = "lblDedBrt"
        Me.lblDedBrt.Size = New System.Drawing.Size(71, 19)
        Me.lblDedBrt.TabIndex = 73
        Me.lblDedBrt.Text = "DED Brt"
        '
        'grpSnsrPwr
        '
        Me.grpSnsrPwr.BackColor = System.Drawing.Color.Transparent
        Me.grpSnsrPwr.Controls.Add(Me.chbSnsrPowerIncl)
        Me.grpSnsrPwr.Controls.Add(Me.cboRalt)
    End Sub
End Class
