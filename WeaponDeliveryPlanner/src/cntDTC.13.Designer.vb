Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntDTC))
        Me.mxtBQ_C2.Text = "0"
        Me.lblSI_C2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_C2.Location = New System.Drawing.Point(51, 137)
        Me.lblSI_C2.Name = "lblSI_C2"
        Me.lblSI_C2.Size = New System.Drawing.Size(32, 20)
        Me.lblSI_C2.TabIndex = 3
        Me.lblSI_C2.Text = "SI  :"
        Me.lblSQ_C2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_C2.Location = New System.Drawing.Point(51, 108)
        Me.lblSQ_C2.Name = "lblSQ_C2"
        Me.lblSQ_C2.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_C2.TabIndex = 2
        Me.lblSQ_C2.Text = "SQ:"
        Me.lblBI_C2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_C2.Location = New System.Drawing.Point(51, 79)
        Me.lblBI_C2.Name = "lblBI_C2"
        Me.lblBI_C2.Size = New System.Drawing.Size(32, 20)
        Me.lblBI_C2.TabIndex = 1
        Me.lblBI_C2.Text = "BI  :"
        Me.lblBQ_C2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_C2.Location = New System.Drawing.Point(51, 50)
        Me.lblBQ_C2.Name = "lblBQ_C2"
        Me.lblBQ_C2.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_C2.TabIndex = 0
        Me.lblBQ_C2.Text = "BQ:"
        '
        'grpProg_1
        '
        Me.grpProg_1.BackColor = System.Drawing.Color.Transparent
        Me.grpProg_1.Controls.Add(Me.txtComment1)
        Me.grpProg_1.Controls.Add(Me.lblComment1)
        Me.grpProg_1.Controls.Add(Me.lblFlare_1)
        Me.grpProg_1.Controls.Add(Me.mxtSI_F1)
        Me.grpProg_1.Controls.Add(Me.mxtSQ_F1)
        Me.grpProg_1.Controls.Add(Me.mxtBI_F1)
        Me.grpProg_1.Controls.Add(Me.mxtBQ_F1)
        Me.grpProg_1.Controls.Add(Me.lblSI_F1)
        Me.grpProg_1.Controls.Add(Me.lblSQ_F1)
        Me.grpProg_1.Controls.Add(Me.lblBI_F1)
        Me.grpProg_1.Controls.Add(Me.lblBQ_F1)
        Me.grpProg_1.Controls.Add(Me.lblChaff_1)
        Me.grpProg_1.Controls.Add(Me.mxtSI_C1)
        Me.grpProg_1.Controls.Add(Me.mxtSQ_C1)
        Me.grpProg_1.Controls.Add(Me.mxtBI_C1)
        Me.grpProg_1.Controls.Add(Me.mxtBQ_C1)
        Me.grpProg_1.Controls.Add(Me.lblSI_C1)
        Me.grpProg_1.Controls.Add(Me.lblSQ_C1)
        Me.grpProg_1.Controls.Add(Me.lblBI_C1)
        Me.grpProg_1.Controls.Add(Me.lblBQ_C1)
        Me.grpProg_1.ForeColor = System.Drawing.Color.White
        Me.grpProg_1.Location = New System.Drawing.Point(43, 44)
        Me.grpProg_1.Name = "grpProg_1"
        Me.grpProg_1.Size = New System.Drawing.Size(250, 190)
        Me.grpProg_1.TabIndex = 0
        Me.grpProg_1.TabStop = False
        Me.grpProg_1.Text = "Program 1"
        '
        'txtComment1
        '
        Me.txtComment1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment1.Location = New System.Drawing.Point(82, 162)
        Me.txtComment1.Name = "txtComment1"
        Me.txtComment1.Size = New System.Drawing.Size(140, 22)
        Me.txtComment1.TabIndex = 18
        '
        'lblComment1
        '
        Me.lblComment1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblComment1.Location = New System.Drawing.Point(11, 162)
        Me.lblComment1.Name = "lblComment1"
        Me.lblComment1.Size = New System.Drawing.Size(74, 20)
        Me.lblComment1.TabIndex = 19
        Me.lblComment1.Text = "Comment :"
        '
        'lblFlare_1
        '
        Me.lblFlare_1.AutoSize = True
        Me.lblFlare_1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblFlare_1.Location = New System.Drawing.Point(184, 23)
        Me.lblFlare_1.Name = "lblFlare_1"
        Me.lblFlare_1.Size = New System.Drawing.Size(50, 16)
        Me.lblFlare_1.TabIndex = 0
        Me.lblFlare_1.Text = "FLARE"
        '
        'mxtSI_F1
        '
        Me.mxtSI_F1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_F1.Location = New System.Drawing.Point(182, 134)
        Me.mxtSI_F1.Mask = "0.000"
        Me.mxtSI_F1.Name = "mxtSI_F1"
        Me.mxtSI_F1.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_F1.TabIndex = 9
        Me.mxtSI_F1.Text = "0000"
        '
        'mxtSQ_F1
        '
        Me.mxtSQ_F1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_F1.Location = New System.Drawing.Point(182, 105)
        Me.mxtSQ_F1.Mask = "0"
        Me.mxtSQ_F1.Name = "mxtSQ_F1"
        Me.mxtSQ_F1.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_F1.TabIndex = 8
        Me.mxtSQ_F1.Text = "0"
        '
        'mxtBI_F1
        '
        Me.mxtBI_F1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_F1.Location = New System.Drawing.Point(182, 76)
        Me.mxtBI_F1.Mask = "0.000"
        Me.mxtBI_F1.Name = "mxtBI_F1"
        Me.mxtBI_F1.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_F1.TabIndex = 6
        Me.mxtBI_F1.Text = "0000"
        '
        'mxtBQ_F1
        '
        Me.mxtBQ_F1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_F1.Location = New System.Drawing.Point(182, 47)
        Me.mxtBQ_F1.Mask = "0"
        Me.mxtBQ_F1.Name = "mxtBQ_F1"
        Me.mxtBQ_F1.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_F1.TabIndex = 5
        Me.mxtBQ_F1.Text = "0"
        '
        'lblSI_F1
        '
        Me.lblSI_F1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_F1.Location = New System.Drawing.Point(152, 137)
        Me.lblSI_F1.Name = "lblSI_F1"
        Me.lblSI_F1.Size = New System.Drawing.Size(32, 18)
        Me.lblSI_F1.TabIndex = 0
        Me.lblSI_F1.Text = "SI  :"
        '
        'lblSQ_F1
        '
        Me.lblSQ_F1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_F1.Location = New System.Drawing.Point(152, 108)
        Me.lblSQ_F1.Name = "lblSQ_F1"
        Me.lblSQ_F1.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_F1.TabIndex = 0
        Me.lblSQ_F1.Text = "SQ:"
        '
        'lblBI_F1
        '
        Me.lblBI_F1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_F1.Location = New System.Drawing.Point(152, 79)
        Me.lblBI_F1.Name = "lblBI_F1"
        Me.lblBI_F1.Size = New System.Drawing.Size(32, 18)
        Me.lblBI_F1.TabIndex = 0
        Me.lblBI_F1.Text = "BI  :"
        '
        'lblBQ_F1
        '
        Me.lblBQ_F1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_F1.Location = New System.Drawing.Point(152, 50)
        Me.lblBQ_F1.Name = "lblBQ_F1"
        Me.lblBQ_F1.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_F1.TabIndex = 0
        Me.lblBQ_F1.Text = "BQ:"
        '
        'lblChaff_1
        '
        Me.lblChaff_1.AutoSize = True
        Me.lblChaff_1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblChaff_1.Location = New System.Drawing.Point(83, 23)
        Me.lblChaff_1.Name = "lblChaff_1"
        Me.lblChaff_1.Size = New System.Drawing.Size(51, 16)
        Me.lblChaff_1.TabIndex = 0
        Me.lblChaff_1.Text = "CHAFF"
        '
        'mxtSI_C1
        '
        Me.mxtSI_C1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_C1.Location = New System.Drawing.Point(82, 134)
        Me.mxtSI_C1.Mask = "0.000"
        Me.mxtSI_C1.Name = "mxtSI_C1"
        Me.mxtSI_C1.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_C1.TabIndex = 4
        Me.mxtSI_C1.Text = "0000"
        '
        'mxtSQ_C1
        '
        Me.mxtSQ_C1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_C1.Location = New System.Drawing.Point(82, 105)
        Me.mxtSQ_C1.Mask = "0"
        Me.mxtSQ_C1.Name = "mxtSQ_C1"
        Me.mxtSQ_C1.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_C1.TabIndex = 3
        Me.mxtSQ_C1.Text = "0"
        '
        'mxtBI_C1
        '
        Me.mxtBI_C1.AsciiOnly = True
        Me.mxtBI_C1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_C1.Location = New System.Drawing.Point(82, 76)
        Me.mxtBI_C1.Mask = "0.000"
        Me.mxtBI_C1.Name = "mxtBI_C1"
        Me.mxtBI_C1.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_C1.TabIndex = 2
        Me.mxtBI_C1.Text = "0000"
        Me.mxtBI_C1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mxtBQ_C1
        '
        Me.mxtBQ_C1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_C1.Location = New System.Drawing.Point(82, 47)
        Me.mxtBQ_C1.Mask = "0"
        Me.mxtBQ_C1.Name = "mxtBQ_C1"
        Me.mxtBQ_C1.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_C1.TabIndex = 1
        Me.mxtBQ_C1.Text = "0"
        '
        'lblSI_C1
        '
        Me.lblSI_C1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_C1.Location = New System.Drawing.Point(51, 137)
        Me.lblSI_C1.Name = "lblSI_C1"
        Me.lblSI_C1.Size = New System.Drawing.Size(32, 20)
        Me.lblSI_C1.TabIndex = 0
        Me.lblSI_C1.Text = "SI  :"
        '
        'lblSQ_C1
        '
        Me.lblSQ_C1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_C1.Location = New System.Drawing.Point(51, 108)
        Me.lblSQ_C1.Name = "lblSQ_C1"
        Me.lblSQ_C1.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_C1.TabIndex = 0
        Me.lblSQ_C1.Text = "SQ:"
        '
        'lblBI_C1
        '
        Me.lblBI_C1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_C1.Location = New System.Drawing.Point(51, 79)
        Me.lblBI_C1.Name = "lblBI_C1"
        Me.lblBI_C1.Size = New System.Drawing.Size(32, 20)
        Me.lblBI_C1.TabIndex = 0
        Me.lblBI_C1.Text = "BI  :"
        '
        'lblBQ_C1
        '
        Me.lblBQ_C1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_C1.Location = New System.Drawing.Point(51, 50)
        Me.lblBQ_C1.Name = "lblBQ_C1"
        Me.lblBQ_C1.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_C1.TabIndex = 0
        Me.lblBQ_C1.Text = "BQ:"
        '
        'pnlEwsRed
        '
        Me.pnlEwsRed.BackgroundImage = CType(resources.GetObject("pnlEwsRed.BackgroundImage"), System.Drawing.Image)
        Me.pnlEwsRed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlEwsRed.Location = New System.Drawing.Point(731, 555)
        Me.pnlEwsRed.Name = "pnlEwsRed"
        Me.pnlEwsRed.Size = New System.Drawing.Size(16, 16)
        Me.pnlEwsRed.TabIndex = 463
        '
        'pnlEwsGreen
        '
        Me.pnlEwsGreen.BackgroundImage = CType(resources.GetObject("pnlEwsGreen.BackgroundImage"), System.Drawing.Image)
        Me.pnlEwsGreen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlEwsGreen.Location = New System.Drawing.Point(731, 555)
        Me.pnlEwsGreen.Name = "pnlEwsGreen"
        Me.pnlEwsGreen.Size = New System.Drawing.Size(16, 16)
        Me.pnlEwsGreen.TabIndex = 464
        '
        'tabMFD
        '
        Me.tabMFD.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabMFD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabMFD.Controls.Add(Me.Label2)
        Me.tabMFD.Controls.Add(Me.lblMFD4)
        Me.tabMFD.Controls.Add(Me.lblMFD3)
        Me.tabMFD.Controls.Add(Me.grpSJ_NI)
        Me.tabMFD.Controls.Add(Me.lblMFD2)
        Me.tabMFD.Controls.Add(Me.grpSJ)
        Me.tabMFD.Controls.Add(Me.grpBullseye)
        Me.tabMFD.Controls.Add(Me.grpDGFT_NI)
        Me.tabMFD.Controls.Add(Me.grpMSL_NI)
        Me.tabMFD.Controls.Add(Me.grpNAV_NI)
        Me.tabMFD.Controls.Add(Me.grpA_A_NI)
        Me.tabMFD.Controls.Add(Me.grpA_G_NI)
        Me.tabMFD.Controls.Add(Me.lblMFD1)
        Me.tabMFD.Controls.Add(Me.btnClear)
        Me.tabMFD.Controls.Add(Me.btnSaveDtcMfd)
        Me.tabMFD.Controls.Add(Me.lblCallsignMFD)
        Me.tabMFD.Controls.Add(Me.grpMSL)
        Me.tabMFD.Controls.Add(Me.grpBackup_MFD)
        Me.tabMFD.Controls.Add(Me.grpDGFT)
        Me.tabMFD.Controls.Add(Me.grpNAV)
        Me.tabMFD.Controls.Add(Me.grpA_G)
        Me.tabMFD.Controls.Add(Me.grpA_A)
        Me.tabMFD.Controls.Add(Me.pnlMfdRed)
        Me.tabMFD.Controls.Add(Me.pnlMfdGreen)
        Me.tabMFD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabMFD.Location = New System.Drawing.Point(4, 34)
        Me.tabMFD.Name = "tabMFD"
        Me.tabMFD.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMFD.Size = New System.Drawing.Size(1242, 637)
        Me.tabMFD.TabIndex = 2
        Me.tabMFD.Text = "MFD"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(746, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(206, 19)
        Me.Label2.TabIndex = 472
        Me.Label2.Text = "(Not implemented in BMS)"
        '
        'lblMFD4
        '
        Me.lblMFD4.AutoSize = True
        Me.lblMFD4.ForeColor = System.Drawing.Color.White
        Me.lblMFD4.Location = New System.Drawing.Point(932, 56)
        Me.lblMFD4.Name = "lblMFD4"
        Me.lblMFD4.Size = New System.Drawing.Size(57, 19)
        Me.lblMFD4.TabIndex = 471
        Me.lblMFD4.Text = "MFD 4"
        '
        'lblMFD3
        '
        Me.lblMFD3.AutoSize = True
        Me.lblMFD3.ForeColor = System.Drawing.Color.White
        Me.lblMFD3.Location = New System.Drawing.Point(708, 56)
        Me.lblMFD3.Name = "lblMFD3"
        Me.lblMFD3.Size = New System.Drawing.Size(57, 19)
        Me.lblMFD3.TabIndex = 470
        Me.lblMFD3.Text = "MFD 3"
        '
        'grpSJ_NI
        '
        Me.grpSJ_NI.BackColor = System.Drawing.Color.Transparent
        Me.grpSJ_NI.Controls.Add(Me.chbSJ_MFD4_Right)
        Me.grpSJ_NI.Controls.Add(Me.chbSJ_MFD4_Center)
        Me.grpSJ_NI.Controls.Add(Me.chbSJ_MFD4_Left)
        Me.grpSJ_NI.Controls.Add(Me.cboSJ4_Right)
        Me.grpSJ_NI.Controls.Add(Me.cboSJ4_Center)
        Me.grpSJ_NI.Controls.Add(Me.cboSJ4_Left)
        Me.grpSJ_NI.Controls.Add(Me.chbSJ_MFD3_Right)
        Me.grpSJ_NI.Controls.Add(Me.chbSJ_MFD3_Center)
        Me.grpSJ_NI.Controls.Add(Me.chbSJ_MFD3_Left)
        Me.grpSJ_NI.Controls.Add(Me.cboSJ3_Right)
        Me.grpSJ_NI.Controls.Add(Me.cboSJ3_Center)
        Me.grpSJ_NI.Controls.Add(Me.cboSJ3_Left)
        Me.grpSJ_NI.ForeColor = System.Drawing.Color.White
        Me.grpSJ_NI.Location = New System.Drawing.Point(610, 448)
        Me.grpSJ_NI.Name = "grpSJ_NI"
        Me.grpSJ_NI.Size = New System.Drawing.Size(490, 68)
        Me.grpSJ_NI.TabIndex = 34
        Me.grpSJ_NI.TabStop = False
        Me.grpSJ_NI.Text = "S-J"
        '
        'chbSJ_MFD4_Right
        '
        Me.chbSJ_MFD4_Right.AutoSize = True
        Me.chbSJ_MFD4_Right.Location = New System.Drawing.Point(401, 18)
        Me.chbSJ_MFD4_Right.Name = "chbSJ_MFD4_Right"
        Me.chbSJ_MFD4_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD4_Right.TabIndex = 16
        Me.chbSJ_MFD4_Right.UseVisualStyleBackColor = True
        '
        'chbSJ_MFD4_Center
        '
        Me.chbSJ_MFD4_Center.AutoSize = True
        Me.chbSJ_MFD4_Center.Location = New System.Drawing.Point(348, 18)
        Me.chbSJ_MFD4_Center.Name = "chbSJ_MFD4_Center"
        Me.chbSJ_MFD4_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD4_Center.TabIndex = 15
        Me.chbSJ_MFD4_Center.UseVisualStyleBackColor = True
        '
        'chbSJ_MFD4_Left
        '
        Me.chbSJ_MFD4_Left.AutoSize = True
        Me.chbSJ_MFD4_Left.Location = New System.Drawing.Point(299, 18)
        Me.chbSJ_MFD4_Left.Name = "chbSJ_MFD4_Left"
        Me.chbSJ_MFD4_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD4_Left.TabIndex = 14
        Me.chbSJ_MFD4_Left.UseVisualStyleBackColor = True
        '
        'cboSJ4_Right
        '
        Me.cboSJ4_Right.DropDownHeight = 200
        Me.cboSJ4_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ4_Right.FormattingEnabled = True
        Me.cboSJ4_Right.IntegralHeight = False
        Me.cboSJ4_Right.Location = New System.Drawing.Point(385, 35)
        Me.cboSJ4_Right.Name = "cboSJ4_Right"
        Me.cboSJ4_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ4_Right.TabIndex = 13
        '
        'cboSJ4_Center
        '
        Me.cboSJ4_Center.DropDownHeight = 200
        Me.cboSJ4_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ4_Center.FormattingEnabled = True
        Me.cboSJ4_Center.IntegralHeight = False
        Me.cboSJ4_Center.Location = New System.Drawing.Point(333, 35)
        Me.cboSJ4_Center.Name = "cboSJ4_Center"
        Me.cboSJ4_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ4_Center.TabIndex = 12
        '
        'cboSJ4_Left
        '
        Me.cboSJ4_Left.DropDownHeight = 200
        Me.cboSJ4_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ4_Left.FormattingEnabled = True
        Me.cboSJ4_Left.IntegralHeight = False
        Me.cboSJ4_Left.Location = New System.Drawing.Point(281, 35)
        Me.cboSJ4_Left.Name = "cboSJ4_Left"
        Me.cboSJ4_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ4_Left.TabIndex = 11
        '
        'chbSJ_MFD3_Right
        '
        Me.chbSJ_MFD3_Right.AutoSize = True
        Me.chbSJ_MFD3_Right.Location = New System.Drawing.Point(167, 18)
        Me.chbSJ_MFD3_Right.Name = "chbSJ_MFD3_Right"
        Me.chbSJ_MFD3_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD3_Right.TabIndex = 9
        Me.chbSJ_MFD3_Right.UseVisualStyleBackColor = True
        '
        'chbSJ_MFD3_Center
        '
        Me.chbSJ_MFD3_Center.AutoSize = True
        Me.chbSJ_MFD3_Center.Location = New System.Drawing.Point(114, 18)
        Me.chbSJ_MFD3_Center.Name = "chbSJ_MFD3_Center"
        Me.chbSJ_MFD3_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD3_Center.TabIndex = 8
        Me.chbSJ_MFD3_Center.UseVisualStyleBackColor = True
        '
        'chbSJ_MFD3_Left
        '
        Me.chbSJ_MFD3_Left.AutoSize = True
        Me.chbSJ_MFD3_Left.Location = New System.Drawing.Point(65, 18)
        Me.chbSJ_MFD3_Left.Name = "chbSJ_MFD3_Left"
        Me.chbSJ_MFD3_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD3_Left.TabIndex = 7
        Me.chbSJ_MFD3_Left.UseVisualStyleBackColor = True
        '
        'cboSJ3_Right
        '
        Me.cboSJ3_Right.DropDownHeight = 200
        Me.cboSJ3_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ3_Right.FormattingEnabled = True
        Me.cboSJ3_Right.IntegralHeight = False
        Me.cboSJ3_Right.Location = New System.Drawing.Point(151, 35)
        Me.cboSJ3_Right.Name = "cboSJ3_Right"
        Me.cboSJ3_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ3_Right.TabIndex = 6
        '
        'cboSJ3_Center
        '
        Me.cboSJ3_Center.DropDownHeight = 200
        Me.cboSJ3_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ3_Center.FormattingEnabled = True
        Me.cboSJ3_Center.IntegralHeight = False
        Me.cboSJ3_Center.Location = New System.Drawing.Point(99, 35)
        Me.cboSJ3_Center.Name = "cboSJ3_Center"
        Me.cboSJ3_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ3_Center.TabIndex = 5
        '
        'cboSJ3_Left
        '
        Me.cboSJ3_Left.DropDownHeight = 200
        Me.cboSJ3_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ3_Left.FormattingEnabled = True
        Me.cboSJ3_Left.IntegralHeight = False
        Me.cboSJ3_Left.Location = New System.Drawing.Point(47, 35)
        Me.cboSJ3_Left.Name = "cboSJ3_Left"
        Me.cboSJ3_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ3_Left.TabIndex = 4
        '
        'lblMFD2
        '
        Me.lblMFD2.AutoSize = True
        Me.lblMFD2.ForeColor = System.Drawing.Color.White
        Me.lblMFD2.Location = New System.Drawing.Point(350, 56)
        Me.lblMFD2.Name = "lblMFD2"
        Me.lblMFD2.Size = New System.Drawing.Size(57, 19)
        Me.lblMFD2.TabIndex = 17
        Me.lblMFD2.Text = "MFD 2"
        '
        'grpSJ
        '
        Me.grpSJ.BackColor = System.Drawing.Color.Transparent
        Me.grpSJ.Controls.Add(Me.chbSJ_MFD2_Right)
        Me.grpSJ.Controls.Add(Me.chbSJ_MFD2_Center)
        Me.grpSJ.Controls.Add(Me.chbSJ_MFD2_Left)
        Me.grpSJ.Controls.Add(Me.cboSJ2_Right)
        Me.grpSJ.Controls.Add(Me.cboSJ2_Center)
        Me.grpSJ.Controls.Add(Me.cboSJ2_Left)
        Me.grpSJ.Controls.Add(Me.chbSJ_MFD1_Right)
        Me.grpSJ.Controls.Add(Me.chbSJ_MFD1_Center)
        Me.grpSJ.Controls.Add(Me.chbSJ_MFD1_Left)
        Me.grpSJ.Controls.Add(Me.cboSJ1_Right)
        Me.grpSJ.Controls.Add(Me.cboSJ1_Center)
        Me.grpSJ.Controls.Add(Me.cboSJ1_Left)
        Me.grpSJ.ForeColor = System.Drawing.Color.White
        Me.grpSJ.Location = New System.Drawing.Point(22, 448)
        Me.grpSJ.Name = "grpSJ"
        Me.grpSJ.Size = New System.Drawing.Size(490, 68)
        Me.grpSJ.TabIndex = 33
        Me.grpSJ.TabStop = False
        Me.grpSJ.Text = "S-J"
        '
        'chbSJ_MFD2_Right
        '
        Me.chbSJ_MFD2_Right.AutoSize = True
        Me.chbSJ_MFD2_Right.Location = New System.Drawing.Point(401, 18)
        Me.chbSJ_MFD2_Right.Name = "chbSJ_MFD2_Right"
        Me.chbSJ_MFD2_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD2_Right.TabIndex = 16
        Me.chbSJ_MFD2_Right.UseVisualStyleBackColor = True
        '
        'chbSJ_MFD2_Center
        '
        Me.chbSJ_MFD2_Center.AutoSize = True
        Me.chbSJ_MFD2_Center.Location = New System.Drawing.Point(348, 18)
        Me.chbSJ_MFD2_Center.Name = "chbSJ_MFD2_Center"
        Me.chbSJ_MFD2_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD2_Center.TabIndex = 15
        Me.chbSJ_MFD2_Center.UseVisualStyleBackColor = True
        '
        'chbSJ_MFD2_Left
        '
        Me.chbSJ_MFD2_Left.AutoSize = True
        Me.chbSJ_MFD2_Left.Location = New System.Drawing.Point(299, 18)
        Me.chbSJ_MFD2_Left.Name = "chbSJ_MFD2_Left"
        Me.chbSJ_MFD2_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD2_Left.TabIndex = 14
        Me.chbSJ_MFD2_Left.UseVisualStyleBackColor = True
        '
        'cboSJ2_Right
        '
        Me.cboSJ2_Right.DropDownHeight = 200
        Me.cboSJ2_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ2_Right.FormattingEnabled = True
        Me.cboSJ2_Right.IntegralHeight = False
        Me.cboSJ2_Right.Location = New System.Drawing.Point(385, 35)
        Me.cboSJ2_Right.Name = "cboSJ2_Right"
        Me.cboSJ2_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ2_Right.TabIndex = 13
        '
        'cboSJ2_Center
        '
        Me.cboSJ2_Center.DropDownHeight = 200
        Me.cboSJ2_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ2_Center.FormattingEnabled = True
        Me.cboSJ2_Center.IntegralHeight = False
        Me.cboSJ2_Center.Location = New System.Drawing.Point(333, 35)
        Me.cboSJ2_Center.Name = "cboSJ2_Center"
        Me.cboSJ2_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ2_Center.TabIndex = 12
        '
        'cboSJ2_Left
        '
        Me.cboSJ2_Left.DropDownHeight = 200
        Me.cboSJ2_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ2_Left.FormattingEnabled = True
        Me.cboSJ2_Left.IntegralHeight = False
        Me.cboSJ2_Left.Location = New System.Drawing.Point(281, 35)
        Me.cboSJ2_Left.Name = "cboSJ2_Left"
        Me.cboSJ2_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ2_Left.TabIndex = 11
        '
        'chbSJ_MFD1_Right
        '
        Me.chbSJ_MFD1_Right.AutoSize = True
        Me.chbSJ_MFD1_Right.Location = New System.Drawing.Point(167, 18)
        Me.chbSJ_MFD1_Right.Name = "chbSJ_MFD1_Right"
        Me.chbSJ_MFD1_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD1_Right.TabIndex = 9
        Me.chbSJ_MFD1_Right.UseVisualStyleBackColor = True
        '
        'chbSJ_MFD1_Center
        '
        Me.chbSJ_MFD1_Center.AutoSize = True
        Me.chbSJ_MFD1_Center.Location = New System.Drawing.Point(114, 18)
        Me.chbSJ_MFD1_Center.Name = "chbSJ_MFD1_Center"
        Me.chbSJ_MFD1_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD1_Center.TabIndex = 8
        Me.chbSJ_MFD1_Center.UseVisualStyleBackColor = True
        '
        'chbSJ_MFD1_Left
        '
        Me.chbSJ_MFD1_Left.AutoSize = True
        Me.chbSJ_MFD1_Left.Location = New System.Drawing.Point(65, 18)
        Me.chbSJ_MFD1_Left.Name = "chbSJ_MFD1_Left"
        Me.chbSJ_MFD1_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbSJ_MFD1_Left.TabIndex = 7
        Me.chbSJ_MFD1_Left.UseVisualStyleBackColor = True
        '
        'cboSJ1_Right
        '
        Me.cboSJ1_Right.DropDownHeight = 200
        Me.cboSJ1_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ1_Right.FormattingEnabled = True
        Me.cboSJ1_Right.IntegralHeight = False
        Me.cboSJ1_Right.Location = New System.Drawing.Point(151, 35)
        Me.cboSJ1_Right.Name = "cboSJ1_Right"
        Me.cboSJ1_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ1_Right.TabIndex = 6
        '
        'cboSJ1_Center
        '
        Me.cboSJ1_Center.DropDownHeight = 200
        Me.cboSJ1_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ1_Center.FormattingEnabled = True
        Me.cboSJ1_Center.IntegralHeight = False
        Me.cboSJ1_Center.Location = New System.Drawing.Point(99, 35)
        Me.cboSJ1_Center.Name = "cboSJ1_Center"
        Me.cboSJ1_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ1_Center.TabIndex = 5
        '
        'cboSJ1_Left
        '
        Me.cboSJ1_Left.DropDownHeight = 200
        Me.cboSJ1_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboSJ1_Left.FormattingEnabled = True
        Me.cboSJ1_Left.IntegralHeight = False
        Me.cboSJ1_Left.Location = New System.Drawing.Point(47, 35)
        Me.cboSJ1_Left.Name = "cboSJ1_Left"
        Me.cboSJ1_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboSJ1_Left.TabIndex = 4
        '
        'grpBullseye
        '
        Me.grpBullseye.BackColor = System.Drawing.Color.Transparent
        Me.grpBullseye.Controls.Add(Me.chbBullseye)
        Me.grpBullseye.ForeColor = System.Drawing.Color.White
        Me.grpBullseye.Location = New System.Drawing.Point(608, 538)
        Me.grpBullseye.Name = "grpBullseye"
        Me.grpBullseye.Size = New System.Drawing.Size(226, 68)
        Me.grpBullseye.TabIndex = 469
        Me.grpBullseye.TabStop = False
        Me.grpBullseye.Text = "Bullseye"
        '
        'chbBullseye
        '
        Me.chbBullseye.AutoSize = True
        Me.chbBullseye.BackColor = System.Drawing.Color.Transparent
        Me.chbBullseye.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.chbBullseye.ForeColor = System.Drawing.Color.White
        Me.chbBullseye.Location = New System.Drawing.Point(30, 28)
        Me.chbBullseye.Name = "chbBullseye"
        Me.chbBullseye.Size = New System.Drawing.Size(145, 22)
        Me.chbBullseye.TabIndex = 36
        Me.chbBullseye.Text = "Bullseye on MFD"
        Me.chbBullseye.UseVisualStyleBackColor = False
        '
        'grpDGFT_NI
        '
        Me.grpDGFT_NI.BackColor = System.Drawing.Color.Transparent
        Me.grpDGFT_NI.Controls.Add(Me.cboDGFT3_Center)
        Me.grpDGFT_NI.Controls.Add(Me.chbDGFT_MFD4_Right)
        Me.grpDGFT_NI.Controls.Add(Me.cboDGFT3_Left)
        Me.grpDGFT_NI.Controls.Add(Me.chbDGFT_MFD4_Center)
        Me.grpDGFT_NI.Controls.Add(Me.cboDGFT3_Right)
        Me.grpDGFT_NI.Controls.Add(Me.chbDGFT_MFD4_Left)
        Me.grpDGFT_NI.Controls.Add(Me.chbDGFT_MFD3_Left)
        Me.grpDGFT_NI.Controls.Add(Me.cboDGFT4_Right)
        Me.grpDGFT_NI.Controls.Add(Me.chbDGFT_MFD3_Center)
        Me.grpDGFT_NI.Controls.Add(Me.cboDGFT4_Center)
        Me.grpDGFT_NI.Controls.Add(Me.chbDGFT_MFD3_Right)
        Me.grpDGFT_NI.Controls.Add(Me.cboDGFT4_Left)
        Me.grpDGFT_NI.ForeColor = System.Drawing.Color.White
        Me.grpDGFT_NI.Location = New System.Drawing.Point(608, 374)
        Me.grpDGFT_NI.Name = "grpDGFT_NI"
        Me.grpDGFT_NI.Size = New System.Drawing.Size(490, 68)
        Me.grpDGFT_NI.TabIndex = 35
        Me.grpDGFT_NI.TabStop = False
        Me.grpDGFT_NI.Text = "DGFT OVRD"
        '
        'cboDGFT3_Center
        '
        Me.cboDGFT3_Center.DropDownHeight = 200
        Me.cboDGFT3_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT3_Center.FormattingEnabled = True
        Me.cboDGFT3_Center.IntegralHeight = False
        Me.cboDGFT3_Center.Location = New System.Drawing.Point(104, 35)
        Me.cboDGFT3_Center.Name = "cboDGFT3_Center"
        Me.cboDGFT3_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT3_Center.TabIndex = 19
        '
        'chbDGFT_MFD4_Right
        '
        Me.chbDGFT_MFD4_Right.AutoSize = True
        Me.chbDGFT_MFD4_Right.Location = New System.Drawing.Point(396, 18)
        Me.chbDGFT_MFD4_Right.Name = "chbDGFT_MFD4_Right"
        Me.chbDGFT_MFD4_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD4_Right.TabIndex = 30
        Me.chbDGFT_MFD4_Right.UseVisualStyleBackColor = True
        '
        'cboDGFT3_Left
        '
        Me.cboDGFT3_Left.DropDownHeight = 200
        Me.cboDGFT3_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT3_Left.FormattingEnabled = True
        Me.cboDGFT3_Left.IntegralHeight = False
        Me.cboDGFT3_Left.Location = New System.Drawing.Point(52, 35)
        Me.cboDGFT3_Left.Name = "cboDGFT3_Left"
        Me.cboDGFT3_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT3_Left.TabIndex = 18
        '
        'chbDGFT_MFD4_Center
        '
        Me.chbDGFT_MFD4_Center.AutoSize = True
        Me.chbDGFT_MFD4_Center.Location = New System.Drawing.Point(343, 18)
        Me.chbDGFT_MFD4_Center.Name = "chbDGFT_MFD4_Center"
        Me.chbDGFT_MFD4_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD4_Center.TabIndex = 29
        Me.chbDGFT_MFD4_Center.UseVisualStyleBackColor = True
        '
        'cboDGFT3_Right
        '
        Me.cboDGFT3_Right.DropDownHeight = 200
        Me.cboDGFT3_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT3_Right.FormattingEnabled = True
        Me.cboDGFT3_Right.IntegralHeight = False
        Me.cboDGFT3_Right.Location = New System.Drawing.Point(156, 35)
        Me.cboDGFT3_Right.Name = "cboDGFT3_Right"
        Me.cboDGFT3_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT3_Right.TabIndex = 20
        '
        'chbDGFT_MFD4_Left
        '
        Me.chbDGFT_MFD4_Left.AutoSize = True
        Me.chbDGFT_MFD4_Left.Location = New System.Drawing.Point(293, 18)
        Me.chbDGFT_MFD4_Left.Name = "chbDGFT_MFD4_Left"
        Me.chbDGFT_MFD4_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD4_Left.TabIndex = 28
        Me.chbDGFT_MFD4_Left.UseVisualStyleBackColor = True
        '
        'chbDGFT_MFD3_Left
        '
        Me.chbDGFT_MFD3_Left.AutoSize = True
        Me.chbDGFT_MFD3_Left.Location = New System.Drawing.Point(70, 18)
        Me.chbDGFT_MFD3_Left.Name = "chbDGFT_MFD3_Left"
        Me.chbDGFT_MFD3_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD3_Left.TabIndex = 21
        Me.chbDGFT_MFD3_Left.UseVisualStyleBackColor = True
        '
        'cboDGFT4_Right
        '
        Me.cboDGFT4_Right.DropDownHeight = 200
        Me.cboDGFT4_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT4_Right.FormattingEnabled = True
        Me.cboDGFT4_Right.IntegralHeight = False
        Me.cboDGFT4_Right.Items.AddRange(New Object() {""})
        Me.cboDGFT4_Right.Location = New System.Drawing.Point(380, 35)
        Me.cboDGFT4_Right.Name = "cboDGFT4_Right"
        Me.cboDGFT4_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT4_Right.TabIndex = 27
        '
        'chbDGFT_MFD3_Center
        '
        Me.chbDGFT_MFD3_Center.AutoSize = True
        Me.chbDGFT_MFD3_Center.Location = New System.Drawing.Point(119, 18)
        Me.chbDGFT_MFD3_Center.Name = "chbDGFT_MFD3_Center"
        Me.chbDGFT_MFD3_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD3_Center.TabIndex = 22
        Me.chbDGFT_MFD3_Center.UseVisualStyleBackColor = True
        '
        'cboDGFT4_Center
        '
        Me.cboDGFT4_Center.DropDownHeight = 200
        Me.cboDGFT4_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT4_Center.FormattingEnabled = True
        Me.cboDGFT4_Center.IntegralHeight = False
        Me.cboDGFT4_Center.Location = New System.Drawing.Point(328, 35)
        Me.cboDGFT4_Center.Name = "cboDGFT4_Center"
        Me.cboDGFT4_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT4_Center.TabIndex = 26
        '
        'chbDGFT_MFD3_Right
        '
        Me.chbDGFT_MFD3_Right.AutoSize = True
        Me.chbDGFT_MFD3_Right.Location = New System.Drawing.Point(171, 18)
        Me.chbDGFT_MFD3_Right.Name = "chbDGFT_MFD3_Right"
        Me.chbDGFT_MFD3_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbDGFT_MFD3_Right.TabIndex = 23
        Me.chbDGFT_MFD3_Right.UseVisualStyleBackColor = True
        '
        'cboDGFT4_Left
        '
        Me.cboDGFT4_Left.DropDownHeight = 200
        Me.cboDGFT4_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboDGFT4_Left.FormattingEnabled = True
        Me.cboDGFT4_Left.IntegralHeight = False
        Me.cboDGFT4_Left.Location = New System.Drawing.Point(276, 35)
        Me.cboDGFT4_Left.Name = "cboDGFT4_Left"
        Me.cboDGFT4_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboDGFT4_Left.TabIndex = 25
        '
        'grpMSL_NI
        '
        Me.grpMSL_NI.BackColor = System.Drawing.Color.Transparent
        Me.grpMSL_NI.Controls.Add(Me.cboMSL3_Center)
        Me.grpMSL_NI.Controls.Add(Me.chbMSL_MFD4_Right)
        Me.grpMSL_NI.Controls.Add(Me.cboMSL3_Left)
        Me.grpMSL_NI.Controls.Add(Me.chbMSL_MFD4_Center)
        Me.grpMSL_NI.Controls.Add(Me.cboMSL3_Right)
        Me.grpMSL_NI.Controls.Add(Me.chbMSL_MFD4_Left)
        Me.grpMSL_NI.Controls.Add(Me.chbMSL_MFD3_Left)
        Me.grpMSL_NI.Controls.Add(Me.cboMSL4_Right)
        Me.grpMSL_NI.Controls.Add(Me.chbMSL_MFD3_Center)
        Me.grpMSL_NI.Controls.Add(Me.cboMSL4_Center)
        Me.grpMSL_NI.Controls.Add(Me.chbMSL_MFD3_Right)
        Me.grpMSL_NI.Controls.Add(Me.cboMSL4_Left)
        Me.grpMSL_NI.ForeColor = System.Drawing.Color.White
        Me.grpMSL_NI.Location = New System.Drawing.Point(608, 300)
        Me.grpMSL_NI.Name = "grpMSL_NI"
        Me.grpMSL_NI.Size = New System.Drawing.Size(490, 68)
        Me.grpMSL_NI.TabIndex = 468
        Me.grpMSL_NI.TabStop = False
        Me.grpMSL_NI.Text = "MSL OVRD"
        '
        'cboMSL3_Center
        '
        Me.cboMSL3_Center.DropDownHeight = 200
        Me.cboMSL3_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL3_Center.FormattingEnabled = True
        Me.cboMSL3_Center.IntegralHeight = False
        Me.cboMSL3_Center.Location = New System.Drawing.Point(104, 35)
        Me.cboMSL3_Center.Name = "cboMSL3_Center"
        Me.cboMSL3_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL3_Center.TabIndex = 19
        '
        'chbMSL_MFD4_Right
        '
        Me.chbMSL_MFD4_Right.AutoSize = True
        Me.chbMSL_MFD4_Right.Location = New System.Drawing.Point(396, 18)
        Me.chbMSL_MFD4_Right.Name = "chbMSL_MFD4_Right"
        Me.chbMSL_MFD4_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD4_Right.TabIndex = 30
        Me.chbMSL_MFD4_Right.UseVisualStyleBackColor = True
        '
        'cboMSL3_Left
        '
        Me.cboMSL3_Left.DropDownHeight = 200
        Me.cboMSL3_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL3_Left.FormattingEnabled = True
        Me.cboMSL3_Left.IntegralHeight = False
        Me.cboMSL3_Left.Location = New System.Drawing.Point(52, 35)
        Me.cboMSL3_Left.Name = "cboMSL3_Left"
        Me.cboMSL3_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL3_Left.TabIndex = 18
        '
        'chbMSL_MFD4_Center
        '
        Me.chbMSL_MFD4_Center.AutoSize = True
        Me.chbMSL_MFD4_Center.Location = New System.Drawing.Point(343, 18)
        Me.chbMSL_MFD4_Center.Name = "chbMSL_MFD4_Center"
        Me.chbMSL_MFD4_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD4_Center.TabIndex = 29
        Me.chbMSL_MFD4_Center.UseVisualStyleBackColor = True
        '
        'cboMSL3_Right
        '
        Me.cboMSL3_Right.DropDownHeight = 200
        Me.cboMSL3_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL3_Right.FormattingEnabled = True
        Me.cboMSL3_Right.IntegralHeight = False
        Me.cboMSL3_Right.Location = New System.Drawing.Point(156, 35)
        Me.cboMSL3_Right.Name = "cboMSL3_Right"
        Me.cboMSL3_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL3_Right.TabIndex = 20
        '
        'chbMSL_MFD4_Left
        '
        Me.chbMSL_MFD4_Left.AutoSize = True
        Me.chbMSL_MFD4_Left.Location = New System.Drawing.Point(293, 18)
        Me.chbMSL_MFD4_Left.Name = "chbMSL_MFD4_Left"
        Me.chbMSL_MFD4_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD4_Left.TabIndex = 28
        Me.chbMSL_MFD4_Left.UseVisualStyleBackColor = True
        '
        'chbMSL_MFD3_Left
        '
        Me.chbMSL_MFD3_Left.AutoSize = True
        Me.chbMSL_MFD3_Left.Location = New System.Drawing.Point(70, 18)
        Me.chbMSL_MFD3_Left.Name = "chbMSL_MFD3_Left"
        Me.chbMSL_MFD3_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD3_Left.TabIndex = 21
        Me.chbMSL_MFD3_Left.UseVisualStyleBackColor = True
        '
        'cboMSL4_Right
        '
        Me.cboMSL4_Right.DropDownHeight = 200
        Me.cboMSL4_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL4_Right.FormattingEnabled = True
        Me.cboMSL4_Right.IntegralHeight = False
        Me.cboMSL4_Right.Location = New System.Drawing.Point(380, 35)
        Me.cboMSL4_Right.Name = "cboMSL4_Right"
        Me.cboMSL4_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL4_Right.TabIndex = 27
        '
        'chbMSL_MFD3_Center
        '
        Me.chbMSL_MFD3_Center.AutoSize = True
        Me.chbMSL_MFD3_Center.Location = New System.Drawing.Point(119, 18)
        Me.chbMSL_MFD3_Center.Name = "chbMSL_MFD3_Center"
        Me.chbMSL_MFD3_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD3_Center.TabIndex = 22
        Me.chbMSL_MFD3_Center.UseVisualStyleBackColor = True
        '
        'cboMSL4_Center
        '
        Me.cboMSL4_Center.DropDownHeight = 200
        Me.cboMSL4_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL4_Center.FormattingEnabled = True
        Me.cboMSL4_Center.IntegralHeight = False
        Me.cboMSL4_Center.Location = New System.Drawing.Point(328, 35)
        Me.cboMSL4_Center.Name = "cboMSL4_Center"
        Me.cboMSL4_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL4_Center.TabIndex = 26
        '
        'chbMSL_MFD3_Right
        '
        Me.chbMSL_MFD3_Right.AutoSize = True
        Me.chbMSL_MFD3_Right.Location = New System.Drawing.Point(172, 18)
        Me.chbMSL_MFD3_Right.Name = "chbMSL_MFD3_Right"
        Me.chbMSL_MFD3_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbMSL_MFD3_Right.TabIndex = 23
        Me.chbMSL_MFD3_Right.UseVisualStyleBackColor = True
        '
        'cboMSL4_Left
        '
        Me.cboMSL4_Left.DropDownHeight = 200
        Me.cboMSL4_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboMSL4_Left.FormattingEnabled = True
        Me.cboMSL4_Left.IntegralHeight = False
        Me.cboMSL4_Left.Location = New System.Drawing.Point(276, 35)
        Me.cboMSL4_Left.Name = "cboMSL4_Left"
        Me.cboMSL4_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboMSL4_Left.TabIndex = 25
        '
        'grpNAV_NI
        '
        Me.grpNAV_NI.BackColor = System.Drawing.Color.Transparent
        Me.grpNAV_NI.Controls.Add(Me.cboNAV3_Center)
        Me.grpNAV_NI.Controls.Add(Me.chbNAV_MFD4_Right)
        Me.grpNAV_NI.Controls.Add(Me.cboNAV3_Left)
        Me.grpNAV_NI.Controls.Add(Me.chbNAV_MFD4_Center)
        Me.grpNAV_NI.Controls.Add(Me.cboNAV3_Right)
        Me.grpNAV_NI.Controls.Add(Me.chbNAV_MFD4_Left)
        Me.grpNAV_NI.Controls.Add(Me.chbNAV_MFD3_Left)
        Me.grpNAV_NI.Controls.Add(Me.cboNAV4_Right)
        Me.grpNAV_NI.Controls.Add(Me.chbNAV_MFD3_Center)
        Me.grpNAV_NI.Controls.Add(Me.cboNAV4_Center)
        Me.grpNAV_NI.Controls.Add(Me.chbNAV_MFD3_Right)
        Me.grpNAV_NI.Controls.Add(Me.cboNAV4_Left)
        Me.grpNAV_NI.ForeColor = System.Drawing.Color.White
        Me.grpNAV_NI.Location = New System.Drawing.Point(608, 226)
        Me.grpNAV_NI.Name = "grpNAV_NI"
        Me.grpNAV_NI.Size = New System.Drawing.Size(490, 68)
        Me.grpNAV_NI.TabIndex = 35
        Me.grpNAV_NI.TabStop = False
        Me.grpNAV_NI.Text = "NAV"
        '
        'cboNAV3_Center
        '
        Me.cboNAV3_Center.DropDownHeight = 200
        Me.cboNAV3_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV3_Center.FormattingEnabled = True
        Me.cboNAV3_Center.IntegralHeight = False
        Me.cboNAV3_Center.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV3_Center.Location = New System.Drawing.Point(104, 35)
        Me.cboNAV3_Center.Name = "cboNAV3_Center"
        Me.cboNAV3_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV3_Center.TabIndex = 19
        '
        'chbNAV_MFD4_Right
        '
        Me.chbNAV_MFD4_Right.AutoSize = True
        Me.chbNAV_MFD4_Right.Location = New System.Drawing.Point(396, 18)
        Me.chbNAV_MFD4_Right.Name = "chbNAV_MFD4_Right"
        Me.chbNAV_MFD4_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD4_Right.TabIndex = 30
        Me.chbNAV_MFD4_Right.UseVisualStyleBackColor = True
        '
        'cboNAV3_Left
        '
        Me.cboNAV3_Left.DropDownHeight = 200
        Me.cboNAV3_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV3_Left.FormattingEnabled = True
        Me.cboNAV3_Left.IntegralHeight = False
        Me.cboNAV3_Left.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV3_Left.Location = New System.Drawing.Point(52, 35)
        Me.cboNAV3_Left.Name = "cboNAV3_Left"
        Me.cboNAV3_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV3_Left.TabIndex = 18
        '
        'chbNAV_MFD4_Center
        '
        Me.chbNAV_MFD4_Center.AutoSize = True
        Me.chbNAV_MFD4_Center.Location = New System.Drawing.Point(343, 18)
        Me.chbNAV_MFD4_Center.Name = "chbNAV_MFD4_Center"
        Me.chbNAV_MFD4_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD4_Center.TabIndex = 29
        Me.chbNAV_MFD4_Center.UseVisualStyleBackColor = True
        '
        'cboNAV3_Right
        '
        Me.cboNAV3_Right.DropDownHeight = 200
        Me.cboNAV3_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV3_Right.FormattingEnabled = True
        Me.cboNAV3_Right.IntegralHeight = False
        Me.cboNAV3_Right.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV3_Right.Location = New System.Drawing.Point(156, 35)
        Me.cboNAV3_Right.Name = "cboNAV3_Right"
        Me.cboNAV3_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV3_Right.TabIndex = 20
        '
        'chbNAV_MFD4_Left
        '
        Me.chbNAV_MFD4_Left.AutoSize = True
        Me.chbNAV_MFD4_Left.Location = New System.Drawing.Point(293, 18)
        Me.chbNAV_MFD4_Left.Name = "chbNAV_MFD4_Left"
        Me.chbNAV_MFD4_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD4_Left.TabIndex = 28
        Me.chbNAV_MFD4_Left.UseVisualStyleBackColor = True
        '
        'chbNAV_MFD3_Left
        '
        Me.chbNAV_MFD3_Left.AutoSize = True
        Me.chbNAV_MFD3_Left.Location = New System.Drawing.Point(69, 18)
        Me.chbNAV_MFD3_Left.Name = "chbNAV_MFD3_Left"
        Me.chbNAV_MFD3_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD3_Left.TabIndex = 21
        Me.chbNAV_MFD3_Left.UseVisualStyleBackColor = True
        '
        'cboNAV4_Right
        '
        Me.cboNAV4_Right.DropDownHeight = 200
        Me.cboNAV4_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV4_Right.FormattingEnabled = True
        Me.cboNAV4_Right.IntegralHeight = False
        Me.cboNAV4_Right.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV4_Right.Location = New System.Drawing.Point(380, 35)
        Me.cboNAV4_Right.Name = "cboNAV4_Right"
        Me.cboNAV4_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV4_Right.TabIndex = 27
        '
        'chbNAV_MFD3_Center
        '
        Me.chbNAV_MFD3_Center.AutoSize = True
        Me.chbNAV_MFD3_Center.Location = New System.Drawing.Point(119, 18)
        Me.chbNAV_MFD3_Center.Name = "chbNAV_MFD3_Center"
        Me.chbNAV_MFD3_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD3_Center.TabIndex = 22
        Me.chbNAV_MFD3_Center.UseVisualStyleBackColor = True
        '
        'cboNAV4_Center
        '
        Me.cboNAV4_Center.DropDownHeight = 200
        Me.cboNAV4_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV4_Center.FormattingEnabled = True
        Me.cboNAV4_Center.IntegralHeight = False
        Me.cboNAV4_Center.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV4_Center.Location = New System.Drawing.Point(328, 35)
        Me.cboNAV4_Center.Name = "cboNAV4_Center"
        Me.cboNAV4_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV4_Center.TabIndex = 26
        '
        'chbNAV_MFD3_Right
        '
        Me.chbNAV_MFD3_Right.AutoSize = True
        Me.chbNAV_MFD3_Right.Location = New System.Drawing.Point(171, 18)
        Me.chbNAV_MFD3_Right.Name = "chbNAV_MFD3_Right"
        Me.chbNAV_MFD3_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbNAV_MFD3_Right.TabIndex = 23
        Me.chbNAV_MFD3_Right.UseVisualStyleBackColor = True
        '
        'cboNAV4_Left
        '
        Me.cboNAV4_Left.DropDownHeight = 200
        Me.cboNAV4_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboNAV4_Left.FormattingEnabled = True
        Me.cboNAV4_Left.IntegralHeight = False
        Me.cboNAV4_Left.Items.AddRange(New Object() {"", "TFR", "FLIR", "TEST", "DTE", "FLCS", "WPN", "TGP", "HSD", "FCR", "SMS", "RWR", "HUD", "HAD"})
        Me.cboNAV4_Left.Location = New System.Drawing.Point(276, 35)
        Me.cboNAV4_Left.Name = "cboNAV4_Left"
        Me.cboNAV4_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboNAV4_Left.TabIndex = 25
        '
        'grpA_A_NI
        '
        Me.grpA_A_NI.BackColor = System.Drawing.Color.Transparent
        Me.grpA_A_NI.Controls.Add(Me.cboAA3_Center)
        Me.grpA_A_NI.Controls.Add(Me.cboAA3_Left)
        Me.grpA_A_NI.Controls.Add(Me.chbAA_MFD4_Right)
        Me.grpA_A_NI.Controls.Add(Me.cboAA3_Right)
        Me.grpA_A_NI.Controls.Add(Me.chbAA_MFD4_Center)
        Me.grpA_A_NI.Controls.Add(Me.chbAA_MFD3_Left)
        Me.grpA_A_NI.Controls.Add(Me.chbAA_MFD4_Left)
        Me.grpA_A_NI.Controls.Add(Me.chbAA_MFD3_Center)
        Me.grpA_A_NI.Controls.Add(Me.cboAA4_Right)
        Me.grpA_A_NI.Controls.Add(Me.chbAA_MFD3_Right)
        Me.grpA_A_NI.Controls.Add(Me.cboAA4_Center)
        Me.grpA_A_NI.Controls.Add(Me.cboAA4_Left)
        Me.grpA_A_NI.ForeColor = System.Drawing.Color.White
        Me.grpA_A_NI.Location = New System.Drawing.Point(608, 152)
        Me.grpA_A_NI.Name = "grpA_A_NI"
        Me.grpA_A_NI.Size = New System.Drawing.Size(490, 68)
        Me.grpA_A_NI.TabIndex = 34
        Me.grpA_A_NI.TabStop = False
        Me.grpA_A_NI.Text = "A-A "
        '
        'cboAA3_Center
        '
        Me.cboAA3_Center.DropDownHeight = 200
        Me.cboAA3_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA3_Center.FormattingEnabled = True
        Me.cboAA3_Center.IntegralHeight = False
        Me.cboAA3_Center.Location = New System.Drawing.Point(104, 35)
        Me.cboAA3_Center.Name = "cboAA3_Center"
        Me.cboAA3_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboAA3_Center.TabIndex = 19
        '
        'cboAA3_Left
        '
        Me.cboAA3_Left.DropDownHeight = 200
        Me.cboAA3_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA3_Left.FormattingEnabled = True
        Me.cboAA3_Left.IntegralHeight = False
        Me.cboAA3_Left.Location = New System.Drawing.Point(52, 35)
        Me.cboAA3_Left.Name = "cboAA3_Left"
        Me.cboAA3_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboAA3_Left.TabIndex = 18
        '
        'chbAA_MFD4_Right
        '
        Me.chbAA_MFD4_Right.AutoSize = True
        Me.chbAA_MFD4_Right.Location = New System.Drawing.Point(396, 18)
        Me.chbAA_MFD4_Right.Name = "chbAA_MFD4_Right"
        Me.chbAA_MFD4_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD4_Right.TabIndex = 30
        Me.chbAA_MFD4_Right.UseVisualStyleBackColor = True
        '
        'cboAA3_Right
        '
        Me.cboAA3_Right.DropDownHeight = 200
        Me.cboAA3_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA3_Right.FormattingEnabled = True
        Me.cboAA3_Right.IntegralHeight = False
        Me.cboAA3_Right.Location = New System.Drawing.Point(156, 35)
        Me.cboAA3_Right.Name = "cboAA3_Right"
        Me.cboAA3_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboAA3_Right.TabIndex = 20
        '
        'chbAA_MFD4_Center
        '
        Me.chbAA_MFD4_Center.AutoSize = True
        Me.chbAA_MFD4_Center.Location = New System.Drawing.Point(343, 19)
        Me.chbAA_MFD4_Center.Name = "chbAA_MFD4_Center"
        Me.chbAA_MFD4_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD4_Center.TabIndex = 29
        Me.chbAA_MFD4_Center.UseVisualStyleBackColor = True
        '
        'chbAA_MFD3_Left
        '
        Me.chbAA_MFD3_Left.AutoSize = True
        Me.chbAA_MFD3_Left.Location = New System.Drawing.Point(70, 19)
        Me.chbAA_MFD3_Left.Name = "chbAA_MFD3_Left"
        Me.chbAA_MFD3_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD3_Left.TabIndex = 21
        Me.chbAA_MFD3_Left.UseVisualStyleBackColor = True
        '
        'chbAA_MFD4_Left
        '
        Me.chbAA_MFD4_Left.AutoSize = True
        Me.chbAA_MFD4_Left.Location = New System.Drawing.Point(293, 19)
        Me.chbAA_MFD4_Left.Name = "chbAA_MFD4_Left"
        Me.chbAA_MFD4_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD4_Left.TabIndex = 28
        Me.chbAA_MFD4_Left.UseVisualStyleBackColor = True
        '
        'chbAA_MFD3_Center
        '
        Me.chbAA_MFD3_Center.AutoSize = True
        Me.chbAA_MFD3_Center.Location = New System.Drawing.Point(119, 18)
        Me.chbAA_MFD3_Center.Name = "chbAA_MFD3_Center"
        Me.chbAA_MFD3_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD3_Center.TabIndex = 22
        Me.chbAA_MFD3_Center.UseVisualStyleBackColor = True
        '
        'cboAA4_Right
        '
        Me.cboAA4_Right.DropDownHeight = 200
        Me.cboAA4_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA4_Right.FormattingEnabled = True
        Me.cboAA4_Right.IntegralHeight = False
        Me.cboAA4_Right.Location = New System.Drawing.Point(380, 35)
        Me.cboAA4_Right.Name = "cboAA4_Right"
        Me.cboAA4_Right.Size = New System.Drawing.Size(52, 22)
        Me.cboAA4_Right.TabIndex = 27
        '
        'chbAA_MFD3_Right
        '
        Me.chbAA_MFD3_Right.AutoSize = True
        Me.chbAA_MFD3_Right.Location = New System.Drawing.Point(172, 18)
        Me.chbAA_MFD3_Right.Name = "chbAA_MFD3_Right"
        Me.chbAA_MFD3_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbAA_MFD3_Right.TabIndex = 23
        Me.chbAA_MFD3_Right.UseVisualStyleBackColor = True
        '
        'cboAA4_Center
        '
        Me.cboAA4_Center.DropDownHeight = 200
        Me.cboAA4_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA4_Center.FormattingEnabled = True
        Me.cboAA4_Center.IntegralHeight = False
        Me.cboAA4_Center.Location = New System.Drawing.Point(328, 35)
        Me.cboAA4_Center.Name = "cboAA4_Center"
        Me.cboAA4_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboAA4_Center.TabIndex = 26
        '
        'cboAA4_Left
        '
        Me.cboAA4_Left.DropDownHeight = 200
        Me.cboAA4_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAA4_Left.FormattingEnabled = True
        Me.cboAA4_Left.IntegralHeight = False
        Me.cboAA4_Left.Location = New System.Drawing.Point(276, 35)
        Me.cboAA4_Left.Name = "cboAA4_Left"
        Me.cboAA4_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboAA4_Left.TabIndex = 25
        '
        'grpA_G_NI
        '
        Me.grpA_G_NI.BackColor = System.Drawing.Color.Transparent
        Me.grpA_G_NI.Controls.Add(Me.chbAG_MFD4_Right)
        Me.grpA_G_NI.Controls.Add(Me.cboAG3_Left)
        Me.grpA_G_NI.Controls.Add(Me.chbAG_MFD4_Center)
        Me.grpA_G_NI.Controls.Add(Me.cboAG3_Center)
        Me.grpA_G_NI.Controls.Add(Me.chbAG_MFD4_Left)
        Me.grpA_G_NI.Controls.Add(Me.cboAG3_Right)
        Me.grpA_G_NI.Controls.Add(Me.cboAG4_Right)
        Me.grpA_G_NI.Controls.Add(Me.chbAG_MFD3_Left)
        Me.grpA_G_NI.Controls.Add(Me.cboAG4_Center)
        Me.grpA_G_NI.Controls.Add(Me.chbAG_MFD3_Center)
        Me.grpA_G_NI.Controls.Add(Me.cboAG4_Left)
        Me.grpA_G_NI.Controls.Add(Me.chbAG_MFD3_Right)
        Me.grpA_G_NI.ForeColor = System.Drawing.Color.White
        Me.grpA_G_NI.Location = New System.Drawing.Point(608, 78)
        Me.grpA_G_NI.Name = "grpA_G_NI"
        Me.grpA_G_NI.Size = New System.Drawing.Size(490, 68)
        Me.grpA_G_NI.TabIndex = 33
        Me.grpA_G_NI.TabStop = False
        Me.grpA_G_NI.Text = "A-G"
        '
        'chbAG_MFD4_Right
        '
        Me.chbAG_MFD4_Right.AutoSize = True
        Me.chbAG_MFD4_Right.Location = New System.Drawing.Point(396, 18)
        Me.chbAG_MFD4_Right.Name = "chbAG_MFD4_Right"
        Me.chbAG_MFD4_Right.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD4_Right.TabIndex = 30
        Me.chbAG_MFD4_Right.UseVisualStyleBackColor = True
        '
        'cboAG3_Left
        '
        Me.cboAG3_Left.DropDownHeight = 200
        Me.cboAG3_Left.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG3_Left.FormattingEnabled = True
        Me.cboAG3_Left.IntegralHeight = False
        Me.cboAG3_Left.Location = New System.Drawing.Point(52, 35)
        Me.cboAG3_Left.Name = "cboAG3_Left"
        Me.cboAG3_Left.Size = New System.Drawing.Size(52, 22)
        Me.cboAG3_Left.TabIndex = 18
        '
        'chbAG_MFD4_Center
        '
        Me.chbAG_MFD4_Center.AutoSize = True
        Me.chbAG_MFD4_Center.Location = New System.Drawing.Point(344, 18)
        Me.chbAG_MFD4_Center.Name = "chbAG_MFD4_Center"
        Me.chbAG_MFD4_Center.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD4_Center.TabIndex = 29
        Me.chbAG_MFD4_Center.UseVisualStyleBackColor = True
        '
        'cboAG3_Center
        '
        Me.cboAG3_Center.DropDownHeight = 200
        Me.cboAG3_Center.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG3_Center.FormattingEnabled = True
        Me.cboAG3_Center.IntegralHeight = False
        Me.cboAG3_Center.Location = New System.Drawing.Point(104, 35)
        Me.cboAG3_Center.Name = "cboAG3_Center"
        Me.cboAG3_Center.Size = New System.Drawing.Size(52, 22)
        Me.cboAG3_Center.TabIndex = 19
        '
        'chbAG_MFD4_Left
        '
        Me.chbAG_MFD4_Left.AutoSize = True
        Me.chbAG_MFD4_Left.Location = New System.Drawing.Point(293, 18)
        Me.chbAG_MFD4_Left.Name = "chbAG_MFD4_Left"
        Me.chbAG_MFD4_Left.Size = New System.Drawing.Size(15, 14)
        Me.chbAG_MFD4_Left.TabIndex = 28
        Me.chbAG_MFD4_Left.UseVisualStyleBackColor = True
        '
        'cboAG3_Right
        '
        Me.cboAG3_Right.DropDownHeight = 200
        Me.cboAG3_Right.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboAG3_Right.FormattingEnabled = True
    End Sub

End Class
