Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Me.lblHpnTarget_10.Location = New System.Drawing.Point(537, 237)
        Me.lblHpnTarget_10.Name = "lblHpnTarget_10"
        Me.lblHpnTarget_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_10.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_10.TabIndex = 475
        Me.lblHpnTarget_10.Text = "8888888888888"
        Me.lblHpnTarget_10.Visible = False
        '
        'lblHpnTarget_9
        '
        Me.lblHpnTarget_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_9.Location = New System.Drawing.Point(537, 213)
        Me.lblHpnTarget_9.Name = "lblHpnTarget_9"
        Me.lblHpnTarget_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_9.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_9.TabIndex = 474
        Me.lblHpnTarget_9.Text = "8888888888888"
        Me.lblHpnTarget_9.Visible = False
        '
        'lblHpnTarget_8
        '
        Me.lblHpnTarget_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_8.Location = New System.Drawing.Point(537, 189)
        Me.lblHpnTarget_8.Name = "lblHpnTarget_8"
        Me.lblHpnTarget_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_8.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_8.TabIndex = 473
        Me.lblHpnTarget_8.Text = "8888888888888"
        Me.lblHpnTarget_8.Visible = False
        '
        'lblHpnTarget_7
        '
        Me.lblHpnTarget_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_7.Location = New System.Drawing.Point(537, 165)
        Me.lblHpnTarget_7.Name = "lblHpnTarget_7"
        Me.lblHpnTarget_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_7.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_7.TabIndex = 472
        Me.lblHpnTarget_7.Text = "8888888888888"
        Me.lblHpnTarget_7.Visible = False
        '
        'lblHpnTarget_6
        '
        Me.lblHpnTarget_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_6.Location = New System.Drawing.Point(537, 141)
        Me.lblHpnTarget_6.Name = "lblHpnTarget_6"
        Me.lblHpnTarget_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_6.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_6.TabIndex = 471
        Me.lblHpnTarget_6.Text = "8888888888888"
        Me.lblHpnTarget_6.Visible = False
        '
        'lblHpnTarget_5
        '
        Me.lblHpnTarget_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_5.Location = New System.Drawing.Point(537, 117)
        Me.lblHpnTarget_5.Name = "lblHpnTarget_5"
        Me.lblHpnTarget_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_5.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_5.TabIndex = 470
        Me.lblHpnTarget_5.Text = "8888888888888"
        Me.lblHpnTarget_5.Visible = False
        '
        'lblHpnTarget_4
        '
        Me.lblHpnTarget_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_4.Location = New System.Drawing.Point(537, 94)
        Me.lblHpnTarget_4.Name = "lblHpnTarget_4"
        Me.lblHpnTarget_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_4.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_4.TabIndex = 469
        Me.lblHpnTarget_4.Text = "8888888888888"
        Me.lblHpnTarget_4.Visible = False
        '
        'lblHpnTarget_3
        '
        Me.lblHpnTarget_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_3.Location = New System.Drawing.Point(537, 70)
        Me.lblHpnTarget_3.Name = "lblHpnTarget_3"
        Me.lblHpnTarget_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_3.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_3.TabIndex = 468
        Me.lblHpnTarget_3.Text = "8888888888888"
        Me.lblHpnTarget_3.Visible = False
        '
        'lblHpnTarget_2
        '
        Me.lblHpnTarget_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHpnTarget_2.Location = New System.Drawing.Point(537, 45)
        Me.lblHpnTarget_2.Name = "lblHpnTarget_2"
        Me.lblHpnTarget_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHpnTarget_2.Size = New System.Drawing.Size(372, 20)
        Me.lblHpnTarget_2.TabIndex = 467
        Me.lblHpnTarget_2.Text = "8888888888888"
        Me.lblHpnTarget_2.Visible = False
        '
        'tabEWS
        '
        Me.tabEWS.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tabEWS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.tabEWS.Controls.Add(Me.btnSaveDtcEws)
        Me.tabEWS.Controls.Add(Me.grpBackup_EWS)
        Me.tabEWS.Controls.Add(Me.lblCallsignEWS)
        Me.tabEWS.Controls.Add(Me.btnClear_EWS)
        Me.tabEWS.Controls.Add(Me.grpControl)
        Me.tabEWS.Controls.Add(Me.grpProg_6)
        Me.tabEWS.Controls.Add(Me.grpProg_5)
        Me.tabEWS.Controls.Add(Me.grpProg_4)
        Me.tabEWS.Controls.Add(Me.grpProg_3)
        Me.tabEWS.Controls.Add(Me.grpProg_2)
        Me.tabEWS.Controls.Add(Me.grpProg_1)
        Me.tabEWS.Controls.Add(Me.pnlEwsRed)
        Me.tabEWS.Controls.Add(Me.pnlEwsGreen)
        Me.tabEWS.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabEWS.Location = New System.Drawing.Point(4, 34)
        Me.tabEWS.Name = "tabEWS"
        Me.tabEWS.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEWS.Size = New System.Drawing.Size(1242, 637)
        Me.tabEWS.TabIndex = 1
        Me.tabEWS.Text = "EWS"
        '
        'btnSaveDtcEws
        '
        Me.btnSaveDtcEws.BackColor = System.Drawing.Color.Silver
        Me.btnSaveDtcEws.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDtcEws.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDtcEws.Location = New System.Drawing.Point(613, 547)
        Me.btnSaveDtcEws.Name = "btnSaveDtcEws"
        Me.btnSaveDtcEws.Size = New System.Drawing.Size(112, 30)
        Me.btnSaveDtcEws.TabIndex = 456
        Me.btnSaveDtcEws.Text = "Save DTC"
        Me.btnSaveDtcEws.UseVisualStyleBackColor = False
        '
        'grpBackup_EWS
        '
        Me.grpBackup_EWS.BackColor = System.Drawing.Color.Transparent
        Me.grpBackup_EWS.Controls.Add(Me.btnLoad_EWS)
        Me.grpBackup_EWS.Controls.Add(Me.btnSave_EWS)
        Me.grpBackup_EWS.ForeColor = System.Drawing.Color.White
        Me.grpBackup_EWS.Location = New System.Drawing.Point(595, 411)
        Me.grpBackup_EWS.Name = "grpBackup_EWS"
        Me.grpBackup_EWS.Size = New System.Drawing.Size(198, 61)
        Me.grpBackup_EWS.TabIndex = 449
        Me.grpBackup_EWS.TabStop = False
        Me.grpBackup_EWS.Text = "Backup Preferences"
        '
        'btnLoad_EWS
        '
        Me.btnLoad_EWS.BackColor = System.Drawing.Color.Silver
        Me.btnLoad_EWS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoad_EWS.ForeColor = System.Drawing.Color.Black
        Me.btnLoad_EWS.Location = New System.Drawing.Point(17, 25)
        Me.btnLoad_EWS.Name = "btnLoad_EWS"
        Me.btnLoad_EWS.Size = New System.Drawing.Size(69, 30)
        Me.btnLoad_EWS.TabIndex = 26
        Me.btnLoad_EWS.Text = "Load"
        Me.btnLoad_EWS.UseVisualStyleBackColor = False
        '
        'btnSave_EWS
        '
        Me.btnSave_EWS.BackColor = System.Drawing.Color.Silver
        Me.btnSave_EWS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave_EWS.ForeColor = System.Drawing.Color.Black
        Me.btnSave_EWS.Location = New System.Drawing.Point(107, 25)
        Me.btnSave_EWS.Name = "btnSave_EWS"
        Me.btnSave_EWS.Size = New System.Drawing.Size(76, 30)
        Me.btnSave_EWS.TabIndex = 27
        Me.btnSave_EWS.Text = "Backup"
        Me.btnSave_EWS.UseVisualStyleBackColor = False
        '
        'lblCallsignEWS
        '
        Me.lblCallsignEWS.AutoSize = True
        Me.lblCallsignEWS.BackColor = System.Drawing.Color.Transparent
        Me.lblCallsignEWS.ForeColor = System.Drawing.Color.White
        Me.lblCallsignEWS.Location = New System.Drawing.Point(402, 13)
        Me.lblCallsignEWS.Name = "lblCallsignEWS"
        Me.lblCallsignEWS.Size = New System.Drawing.Size(179, 19)
        Me.lblCallsignEWS.TabIndex = 448
        Me.lblCallsignEWS.Text = "No Callsign file loaded"
        '
        'btnClear_EWS
        '
        Me.btnClear_EWS.BackColor = System.Drawing.Color.Silver
        Me.btnClear_EWS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear_EWS.ForeColor = System.Drawing.Color.Black
        Me.btnClear_EWS.Location = New System.Drawing.Point(612, 508)
        Me.btnClear_EWS.Name = "btnClear_EWS"
        Me.btnClear_EWS.Size = New System.Drawing.Size(113, 30)
        Me.btnClear_EWS.TabIndex = 24
        Me.btnClear_EWS.Text = "Clear All"
        Me.btnClear_EWS.UseVisualStyleBackColor = False
        '
        'grpControl
        '
        Me.grpControl.BackColor = System.Drawing.Color.Transparent
        Me.grpControl.Controls.Add(Me.grpCMDS)
        Me.grpControl.Controls.Add(Me.grpBingo)
        Me.grpControl.Controls.Add(Me.chbREQJAM)
        Me.grpControl.Controls.Add(Me.chbREQCTR)
        Me.grpControl.Controls.Add(Me.chbFeedback)
        Me.grpControl.Controls.Add(Me.chbBingo)
        Me.grpControl.ForeColor = System.Drawing.Color.White
        Me.grpControl.Location = New System.Drawing.Point(595, 44)
        Me.grpControl.Name = "grpControl"
        Me.grpControl.Size = New System.Drawing.Size(198, 350)
        Me.grpControl.TabIndex = 23
        Me.grpControl.TabStop = False
        Me.grpControl.Text = "Control"
        '
        'grpCMDS
        '
        Me.grpCMDS.Controls.Add(Me.chbCmdsIncl)
        Me.grpCMDS.Controls.Add(Me.cboMode)
        Me.grpCMDS.Controls.Add(Me.lblMode)
        Me.grpCMDS.Controls.Add(Me.lblProgram)
        Me.grpCMDS.Controls.Add(Me.cboProgram)
        Me.grpCMDS.ForeColor = System.Drawing.Color.White
        Me.grpCMDS.Location = New System.Drawing.Point(18, 216)
        Me.grpCMDS.Name = "grpCMDS"
        Me.grpCMDS.Size = New System.Drawing.Size(164, 123)
        Me.grpCMDS.TabIndex = 59
        Me.grpCMDS.TabStop = False
        Me.grpCMDS.Text = "CMDS Settings"
        '
        'chbCmdsIncl
        '
        Me.chbCmdsIncl.AutoSize = True
        Me.chbCmdsIncl.Location = New System.Drawing.Point(18, 31)
        Me.chbCmdsIncl.Name = "chbCmdsIncl"
        Me.chbCmdsIncl.Size = New System.Drawing.Size(140, 23)
        Me.chbCmdsIncl.TabIndex = 76
        Me.chbCmdsIncl.Text = "Include in DTC"
        Me.chbCmdsIncl.UseVisualStyleBackColor = True
        '
        'cboMode
        '
        Me.cboMode.AutoCompleteCustomSource.AddRange(New String() {"BYP", "1", "2", "3", "4"})
        Me.cboMode.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Items.AddRange(New Object() {"OFF", "STBY", "MAN", "SEMI", "AUTO", "BYP"})
        Me.cboMode.Location = New System.Drawing.Point(87, 60)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(63, 24)
        Me.cboMode.TabIndex = 56
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Location = New System.Drawing.Point(16, 61)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(57, 19)
        Me.lblMode.TabIndex = 17
        Me.lblMode.Text = "Mode:"
        '
        'lblProgram
        '
        Me.lblProgram.AutoSize = True
        Me.lblProgram.Location = New System.Drawing.Point(16, 93)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(52, 19)
        Me.lblProgram.TabIndex = 19
        Me.lblProgram.Text = "Prog:"
        '
        'cboProgram
        '
        Me.cboProgram.AutoCompleteCustomSource.AddRange(New String() {"BYP", "1", "2", "3", "4"})
        Me.cboProgram.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cboProgram.FormattingEnabled = True
        Me.cboProgram.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cboProgram.Location = New System.Drawing.Point(87, 92)
        Me.cboProgram.Name = "cboProgram"
        Me.cboProgram.Size = New System.Drawing.Size(63, 24)
        Me.cboProgram.TabIndex = 57
        '
        'grpBingo
        '
        Me.grpBingo.Controls.Add(Me.lblFlare_C)
        Me.grpBingo.Controls.Add(Me.lblChaff_C)
        Me.grpBingo.Controls.Add(Me.mxtBingo_Flare)
        Me.grpBingo.Controls.Add(Me.mxtBingo_Chaff)
        Me.grpBingo.ForeColor = System.Drawing.Color.White
        Me.grpBingo.Location = New System.Drawing.Point(17, 115)
        Me.grpBingo.Name = "grpBingo"
        Me.grpBingo.Size = New System.Drawing.Size(165, 96)
        Me.grpBingo.TabIndex = 58
        Me.grpBingo.TabStop = False
        Me.grpBingo.Text = "Bingo Settings"
        '
        'lblFlare_C
        '
        Me.lblFlare_C.AutoSize = True
        Me.lblFlare_C.Location = New System.Drawing.Point(17, 28)
        Me.lblFlare_C.Name = "lblFlare_C"
        Me.lblFlare_C.Size = New System.Drawing.Size(69, 19)
        Me.lblFlare_C.TabIndex = 2
        Me.lblFlare_C.Text = "FLARE:"
        '
        'lblChaff_C
        '
        Me.lblChaff_C.AutoSize = True
        Me.lblChaff_C.Location = New System.Drawing.Point(17, 62)
        Me.lblChaff_C.Name = "lblChaff_C"
        Me.lblChaff_C.Size = New System.Drawing.Size(70, 19)
        Me.lblChaff_C.TabIndex = 3
        Me.lblChaff_C.Text = "CHAFF:"
        '
        'mxtBingo_Flare
        '
        Me.mxtBingo_Flare.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBingo_Flare.Location = New System.Drawing.Point(88, 27)
        Me.mxtBingo_Flare.Mask = "00"
        Me.mxtBingo_Flare.Name = "mxtBingo_Flare"
        Me.mxtBingo_Flare.Size = New System.Drawing.Size(25, 22)
        Me.mxtBingo_Flare.TabIndex = 54
        Me.mxtBingo_Flare.Text = "00"
        Me.mxtBingo_Flare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mxtBingo_Chaff
        '
        Me.mxtBingo_Chaff.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBingo_Chaff.Location = New System.Drawing.Point(88, 61)
        Me.mxtBingo_Chaff.Mask = "00"
        Me.mxtBingo_Chaff.Name = "mxtBingo_Chaff"
        Me.mxtBingo_Chaff.Size = New System.Drawing.Size(25, 22)
        Me.mxtBingo_Chaff.TabIndex = 55
        Me.mxtBingo_Chaff.Text = "00"
        Me.mxtBingo_Chaff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chbREQJAM
        '
        Me.chbREQJAM.AutoSize = True
        Me.chbREQJAM.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chbREQJAM.Location = New System.Drawing.Point(17, 26)
        Me.chbREQJAM.Name = "chbREQJAM"
        Me.chbREQJAM.Size = New System.Drawing.Size(129, 23)
        Me.chbREQJAM.TabIndex = 50
        Me.chbREQJAM.Text = "Request JAM"
        Me.chbREQJAM.UseVisualStyleBackColor = True
        '
        'chbREQCTR
        '
        Me.chbREQCTR.AutoSize = True
        Me.chbREQCTR.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.chbREQCTR.Location = New System.Drawing.Point(17, 47)
        Me.chbREQCTR.Name = "chbREQCTR"
        Me.chbREQCTR.Size = New System.Drawing.Size(158, 23)
        Me.chbREQCTR.TabIndex = 51
        Me.chbREQCTR.Text = "Request Counter"
        Me.chbREQCTR.UseVisualStyleBackColor = True
        '
        'chbFeedback
        '
        Me.chbFeedback.AutoSize = True
        Me.chbFeedback.Location = New System.Drawing.Point(17, 68)
        Me.chbFeedback.Name = "chbFeedback"
        Me.chbFeedback.Size = New System.Drawing.Size(103, 23)
        Me.chbFeedback.TabIndex = 52
        Me.chbFeedback.Text = "Feedback"
        Me.chbFeedback.UseVisualStyleBackColor = True
        '
        'chbBingo
        '
        Me.chbBingo.AutoSize = True
        Me.chbBingo.Location = New System.Drawing.Point(17, 89)
        Me.chbBingo.Name = "chbBingo"
        Me.chbBingo.Size = New System.Drawing.Size(74, 23)
        Me.chbBingo.TabIndex = 53
        Me.chbBingo.Text = "Bingo"
        Me.chbBingo.UseVisualStyleBackColor = True
        '
        'grpProg_6
        '
        Me.grpProg_6.BackColor = System.Drawing.Color.Transparent
        Me.grpProg_6.Controls.Add(Me.txtComment6)
        Me.grpProg_6.Controls.Add(Me.lblComment6)
        Me.grpProg_6.Controls.Add(Me.lblFlare_6)
        Me.grpProg_6.Controls.Add(Me.mxtSI_F6)
        Me.grpProg_6.Controls.Add(Me.mxtSQ_F6)
        Me.grpProg_6.Controls.Add(Me.mxtBI_F6)
        Me.grpProg_6.Controls.Add(Me.mxtBQ_F6)
        Me.grpProg_6.Controls.Add(Me.lblSI_F6)
        Me.grpProg_6.Controls.Add(Me.lblSQ_F6)
        Me.grpProg_6.Controls.Add(Me.lblBI_F6)
        Me.grpProg_6.Controls.Add(Me.lblBQ_F6)
        Me.grpProg_6.Controls.Add(Me.lblChaff_6)
        Me.grpProg_6.Controls.Add(Me.mxtSI_C6)
        Me.grpProg_6.Controls.Add(Me.mxtSQ_C6)
        Me.grpProg_6.Controls.Add(Me.mxtBI_C6)
        Me.grpProg_6.Controls.Add(Me.mxtBQ_C6)
        Me.grpProg_6.Controls.Add(Me.lblSI_C6)
        Me.grpProg_6.Controls.Add(Me.lblSQ_C6)
        Me.grpProg_6.Controls.Add(Me.lblBI_C6)
        Me.grpProg_6.Controls.Add(Me.lblBQ_C6)
        Me.grpProg_6.ForeColor = System.Drawing.Color.White
        Me.grpProg_6.Location = New System.Drawing.Point(319, 436)
        Me.grpProg_6.Name = "grpProg_6"
        Me.grpProg_6.Size = New System.Drawing.Size(250, 190)
        Me.grpProg_6.TabIndex = 22
        Me.grpProg_6.TabStop = False
        Me.grpProg_6.Text = "Program 6"
        '
        'txtComment6
        '
        Me.txtComment6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment6.Location = New System.Drawing.Point(82, 162)
        Me.txtComment6.Name = "txtComment6"
        Me.txtComment6.Size = New System.Drawing.Size(140, 22)
        Me.txtComment6.TabIndex = 50
        '
        'lblComment6
        '
        Me.lblComment6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblComment6.Location = New System.Drawing.Point(11, 162)
        Me.lblComment6.Name = "lblComment6"
        Me.lblComment6.Size = New System.Drawing.Size(74, 20)
        Me.lblComment6.TabIndex = 51
        Me.lblComment6.Text = "Comment :"
        '
        'lblFlare_6
        '
        Me.lblFlare_6.AutoSize = True
        Me.lblFlare_6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblFlare_6.Location = New System.Drawing.Point(184, 23)
        Me.lblFlare_6.Name = "lblFlare_6"
        Me.lblFlare_6.Size = New System.Drawing.Size(50, 16)
        Me.lblFlare_6.TabIndex = 17
        Me.lblFlare_6.Text = "FLARE"
        '
        'mxtSI_F6
        '
        Me.mxtSI_F6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_F6.Location = New System.Drawing.Point(182, 134)
        Me.mxtSI_F6.Mask = "0.000"
        Me.mxtSI_F6.Name = "mxtSI_F6"
        Me.mxtSI_F6.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_F6.TabIndex = 49
        Me.mxtSI_F6.Text = "0000"
        '
        'mxtSQ_F6
        '
        Me.mxtSQ_F6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_F6.Location = New System.Drawing.Point(182, 105)
        Me.mxtSQ_F6.Mask = "0"
        Me.mxtSQ_F6.Name = "mxtSQ_F6"
        Me.mxtSQ_F6.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_F6.TabIndex = 48
        Me.mxtSQ_F6.Text = "0"
        '
        'mxtBI_F6
        '
        Me.mxtBI_F6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_F6.Location = New System.Drawing.Point(182, 76)
        Me.mxtBI_F6.Mask = "0.000"
        Me.mxtBI_F6.Name = "mxtBI_F6"
        Me.mxtBI_F6.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_F6.TabIndex = 47
        Me.mxtBI_F6.Text = "0000"
        '
        'mxtBQ_F6
        '
        Me.mxtBQ_F6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_F6.Location = New System.Drawing.Point(182, 47)
        Me.mxtBQ_F6.Mask = "0"
        Me.mxtBQ_F6.Name = "mxtBQ_F6"
        Me.mxtBQ_F6.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_F6.TabIndex = 46
        Me.mxtBQ_F6.Text = "0"
        '
        'lblSI_F6
        '
        Me.lblSI_F6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_F6.Location = New System.Drawing.Point(152, 137)
        Me.lblSI_F6.Name = "lblSI_F6"
        Me.lblSI_F6.Size = New System.Drawing.Size(32, 18)
        Me.lblSI_F6.TabIndex = 12
        Me.lblSI_F6.Text = "SI  :"
        '
        'lblSQ_F6
        '
        Me.lblSQ_F6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_F6.Location = New System.Drawing.Point(152, 108)
        Me.lblSQ_F6.Name = "lblSQ_F6"
        Me.lblSQ_F6.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_F6.TabIndex = 11
        Me.lblSQ_F6.Text = "SQ:"
        '
        'lblBI_F6
        '
        Me.lblBI_F6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_F6.Location = New System.Drawing.Point(152, 79)
        Me.lblBI_F6.Name = "lblBI_F6"
        Me.lblBI_F6.Size = New System.Drawing.Size(32, 18)
        Me.lblBI_F6.TabIndex = 10
        Me.lblBI_F6.Text = "BI  :"
        '
        'lblBQ_F6
        '
        Me.lblBQ_F6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_F6.Location = New System.Drawing.Point(152, 50)
        Me.lblBQ_F6.Name = "lblBQ_F6"
        Me.lblBQ_F6.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_F6.TabIndex = 9
        Me.lblBQ_F6.Text = "BQ:"
        '
        'lblChaff_6
        '
        Me.lblChaff_6.AutoSize = True
        Me.lblChaff_6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblChaff_6.Location = New System.Drawing.Point(83, 23)
        Me.lblChaff_6.Name = "lblChaff_6"
        Me.lblChaff_6.Size = New System.Drawing.Size(51, 16)
        Me.lblChaff_6.TabIndex = 8
        Me.lblChaff_6.Text = "CHAFF"
        '
        'mxtSI_C6
        '
        Me.mxtSI_C6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_C6.Location = New System.Drawing.Point(82, 134)
        Me.mxtSI_C6.Mask = "0.000"
        Me.mxtSI_C6.Name = "mxtSI_C6"
        Me.mxtSI_C6.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_C6.TabIndex = 45
        Me.mxtSI_C6.Text = "0000"
        '
        'mxtSQ_C6
        '
        Me.mxtSQ_C6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_C6.Location = New System.Drawing.Point(82, 105)
        Me.mxtSQ_C6.Mask = "0"
        Me.mxtSQ_C6.Name = "mxtSQ_C6"
        Me.mxtSQ_C6.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_C6.TabIndex = 44
        Me.mxtSQ_C6.Text = "0"
        '
        'mxtBI_C6
        '
        Me.mxtBI_C6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_C6.Location = New System.Drawing.Point(82, 76)
        Me.mxtBI_C6.Mask = "0.000"
        Me.mxtBI_C6.Name = "mxtBI_C6"
        Me.mxtBI_C6.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_C6.TabIndex = 43
        Me.mxtBI_C6.Text = "0000"
        '
        'mxtBQ_C6
        '
        Me.mxtBQ_C6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_C6.Location = New System.Drawing.Point(82, 47)
        Me.mxtBQ_C6.Mask = "0"
        Me.mxtBQ_C6.Name = "mxtBQ_C6"
        Me.mxtBQ_C6.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_C6.TabIndex = 42
        Me.mxtBQ_C6.Text = "0"
        '
        'lblSI_C6
        '
        Me.lblSI_C6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_C6.Location = New System.Drawing.Point(51, 137)
        Me.lblSI_C6.Name = "lblSI_C6"
        Me.lblSI_C6.Size = New System.Drawing.Size(32, 20)
        Me.lblSI_C6.TabIndex = 3
        Me.lblSI_C6.Text = "SI  :"
        '
        'lblSQ_C6
        '
        Me.lblSQ_C6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_C6.Location = New System.Drawing.Point(51, 108)
        Me.lblSQ_C6.Name = "lblSQ_C6"
        Me.lblSQ_C6.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_C6.TabIndex = 2
        Me.lblSQ_C6.Text = "SQ:"
        '
        'lblBI_C6
        '
        Me.lblBI_C6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_C6.Location = New System.Drawing.Point(51, 79)
        Me.lblBI_C6.Name = "lblBI_C6"
        Me.lblBI_C6.Size = New System.Drawing.Size(32, 20)
        Me.lblBI_C6.TabIndex = 1
        Me.lblBI_C6.Text = "BI  :"
        '
        'lblBQ_C6
        '
        Me.lblBQ_C6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_C6.Location = New System.Drawing.Point(51, 50)
        Me.lblBQ_C6.Name = "lblBQ_C6"
        Me.lblBQ_C6.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_C6.TabIndex = 0
        Me.lblBQ_C6.Text = "BQ:"
        '
        'grpProg_5
        '
        Me.grpProg_5.BackColor = System.Drawing.Color.Transparent
        Me.grpProg_5.Controls.Add(Me.txtComment5)
        Me.grpProg_5.Controls.Add(Me.lblComment5)
        Me.grpProg_5.Controls.Add(Me.lblFlare_5)
        Me.grpProg_5.Controls.Add(Me.mxtSI_F5)
        Me.grpProg_5.Controls.Add(Me.mxtSQ_F5)
        Me.grpProg_5.Controls.Add(Me.mxtBI_F5)
        Me.grpProg_5.Controls.Add(Me.mxtBQ_F5)
        Me.grpProg_5.Controls.Add(Me.lblSI_F5)
        Me.grpProg_5.Controls.Add(Me.lblSQ_F5)
        Me.grpProg_5.Controls.Add(Me.lblBI_F5)
        Me.grpProg_5.Controls.Add(Me.lblBQ_F5)
        Me.grpProg_5.Controls.Add(Me.lblChaff_5)
        Me.grpProg_5.Controls.Add(Me.mxtSI_C5)
        Me.grpProg_5.Controls.Add(Me.mxtSQ_C5)
        Me.grpProg_5.Controls.Add(Me.mxtBI_C5)
        Me.grpProg_5.Controls.Add(Me.mxtBQ_C5)
        Me.grpProg_5.Controls.Add(Me.lblSI_C5)
        Me.grpProg_5.Controls.Add(Me.lblSQ_C5)
        Me.grpProg_5.Controls.Add(Me.lblBI_C5)
        Me.grpProg_5.Controls.Add(Me.lblBQ_C5)
        Me.grpProg_5.ForeColor = System.Drawing.Color.White
        Me.grpProg_5.Location = New System.Drawing.Point(43, 436)
        Me.grpProg_5.Name = "grpProg_5"
        Me.grpProg_5.Size = New System.Drawing.Size(250, 190)
        Me.grpProg_5.TabIndex = 21
        Me.grpProg_5.TabStop = False
        Me.grpProg_5.Text = "Program 5 (Slap Switch)"
        '
        'txtComment5
        '
        Me.txtComment5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment5.Location = New System.Drawing.Point(82, 162)
        Me.txtComment5.Name = "txtComment5"
        Me.txtComment5.Size = New System.Drawing.Size(140, 22)
        Me.txtComment5.TabIndex = 42
        '
        'lblComment5
        '
        Me.lblComment5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblComment5.Location = New System.Drawing.Point(11, 162)
        Me.lblComment5.Name = "lblComment5"
        Me.lblComment5.Size = New System.Drawing.Size(74, 20)
        Me.lblComment5.TabIndex = 43
        Me.lblComment5.Text = "Comment :"
        '
        'lblFlare_5
        '
        Me.lblFlare_5.AutoSize = True
        Me.lblFlare_5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblFlare_5.Location = New System.Drawing.Point(184, 23)
        Me.lblFlare_5.Name = "lblFlare_5"
        Me.lblFlare_5.Size = New System.Drawing.Size(50, 16)
        Me.lblFlare_5.TabIndex = 17
        Me.lblFlare_5.Text = "FLARE"
        '
        'mxtSI_F5
        '
        Me.mxtSI_F5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_F5.Location = New System.Drawing.Point(182, 134)
        Me.mxtSI_F5.Mask = "0.000"
        Me.mxtSI_F5.Name = "mxtSI_F5"
        Me.mxtSI_F5.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_F5.TabIndex = 41
        Me.mxtSI_F5.Text = "0000"
        '
        'mxtSQ_F5
        '
        Me.mxtSQ_F5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_F5.Location = New System.Drawing.Point(182, 105)
        Me.mxtSQ_F5.Mask = "0"
        Me.mxtSQ_F5.Name = "mxtSQ_F5"
        Me.mxtSQ_F5.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_F5.TabIndex = 40
        Me.mxtSQ_F5.Text = "0"
        '
        'mxtBI_F5
        '
        Me.mxtBI_F5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_F5.Location = New System.Drawing.Point(182, 76)
        Me.mxtBI_F5.Mask = "0.000"
        Me.mxtBI_F5.Name = "mxtBI_F5"
        Me.mxtBI_F5.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_F5.TabIndex = 39
        Me.mxtBI_F5.Text = "0000"
        '
        'mxtBQ_F5
        '
        Me.mxtBQ_F5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_F5.Location = New System.Drawing.Point(182, 47)
        Me.mxtBQ_F5.Mask = "0"
        Me.mxtBQ_F5.Name = "mxtBQ_F5"
        Me.mxtBQ_F5.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_F5.TabIndex = 38
        Me.mxtBQ_F5.Text = "0"
        '
        'lblSI_F5
        '
        Me.lblSI_F5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_F5.Location = New System.Drawing.Point(152, 137)
        Me.lblSI_F5.Name = "lblSI_F5"
        Me.lblSI_F5.Size = New System.Drawing.Size(32, 18)
        Me.lblSI_F5.TabIndex = 12
        Me.lblSI_F5.Text = "SI  :"
        '
        'lblSQ_F5
        '
        Me.lblSQ_F5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_F5.Location = New System.Drawing.Point(152, 108)
        Me.lblSQ_F5.Name = "lblSQ_F5"
        Me.lblSQ_F5.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_F5.TabIndex = 11
        Me.lblSQ_F5.Text = "SQ:"
        '
        'lblBI_F5
        '
        Me.lblBI_F5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_F5.Location = New System.Drawing.Point(152, 79)
        Me.lblBI_F5.Name = "lblBI_F5"
        Me.lblBI_F5.Size = New System.Drawing.Size(32, 18)
        Me.lblBI_F5.TabIndex = 10
        Me.lblBI_F5.Text = "BI  :"
        '
        'lblBQ_F5
        '
        Me.lblBQ_F5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_F5.Location = New System.Drawing.Point(152, 50)
        Me.lblBQ_F5.Name = "lblBQ_F5"
        Me.lblBQ_F5.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_F5.TabIndex = 9
        Me.lblBQ_F5.Text = "BQ:"
        '
        'lblChaff_5
        '
        Me.lblChaff_5.AutoSize = True
        Me.lblChaff_5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblChaff_5.Location = New System.Drawing.Point(83, 23)
        Me.lblChaff_5.Name = "lblChaff_5"
        Me.lblChaff_5.Size = New System.Drawing.Size(51, 16)
        Me.lblChaff_5.TabIndex = 8
        Me.lblChaff_5.Text = "CHAFF"
        '
        'mxtSI_C5
        '
        Me.mxtSI_C5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_C5.Location = New System.Drawing.Point(82, 134)
        Me.mxtSI_C5.Mask = "0.000"
        Me.mxtSI_C5.Name = "mxtSI_C5"
        Me.mxtSI_C5.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_C5.TabIndex = 37
        Me.mxtSI_C5.Text = "0000"
        '
        'mxtSQ_C5
        '
        Me.mxtSQ_C5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_C5.Location = New System.Drawing.Point(82, 105)
        Me.mxtSQ_C5.Mask = "0"
        Me.mxtSQ_C5.Name = "mxtSQ_C5"
        Me.mxtSQ_C5.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_C5.TabIndex = 36
        Me.mxtSQ_C5.Text = "0"
        '
        'mxtBI_C5
        '
        Me.mxtBI_C5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_C5.Location = New System.Drawing.Point(82, 76)
        Me.mxtBI_C5.Mask = "0.000"
        Me.mxtBI_C5.Name = "mxtBI_C5"
        Me.mxtBI_C5.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_C5.TabIndex = 35
        Me.mxtBI_C5.Text = "0000"
        '
        'mxtBQ_C5
        '
        Me.mxtBQ_C5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_C5.Location = New System.Drawing.Point(82, 47)
        Me.mxtBQ_C5.Mask = "0"
        Me.mxtBQ_C5.Name = "mxtBQ_C5"
        Me.mxtBQ_C5.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_C5.TabIndex = 34
        Me.mxtBQ_C5.Text = "0"
        '
        'lblSI_C5
        '
        Me.lblSI_C5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_C5.Location = New System.Drawing.Point(51, 137)
        Me.lblSI_C5.Name = "lblSI_C5"
        Me.lblSI_C5.Size = New System.Drawing.Size(32, 20)
        Me.lblSI_C5.TabIndex = 3
        Me.lblSI_C5.Text = "SI  :"
        '
        'lblSQ_C5
        '
        Me.lblSQ_C5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_C5.Location = New System.Drawing.Point(51, 108)
        Me.lblSQ_C5.Name = "lblSQ_C5"
        Me.lblSQ_C5.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_C5.TabIndex = 2
        Me.lblSQ_C5.Text = "SQ:"
        '
        'lblBI_C5
        '
        Me.lblBI_C5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_C5.Location = New System.Drawing.Point(51, 79)
        Me.lblBI_C5.Name = "lblBI_C5"
        Me.lblBI_C5.Size = New System.Drawing.Size(32, 20)
        Me.lblBI_C5.TabIndex = 1
        Me.lblBI_C5.Text = "BI  :"
        '
        'lblBQ_C5
        '
        Me.lblBQ_C5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_C5.Location = New System.Drawing.Point(51, 50)
        Me.lblBQ_C5.Name = "lblBQ_C5"
        Me.lblBQ_C5.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_C5.TabIndex = 0
        Me.lblBQ_C5.Text = "BQ:"
        '
        'grpProg_4
        '
        Me.grpProg_4.BackColor = System.Drawing.Color.Transparent
        Me.grpProg_4.Controls.Add(Me.txtComment4)
        Me.grpProg_4.Controls.Add(Me.lblComment4)
        Me.grpProg_4.Controls.Add(Me.lblFlare_4)
        Me.grpProg_4.Controls.Add(Me.mxtSI_F4)
        Me.grpProg_4.Controls.Add(Me.mxtSQ_F4)
        Me.grpProg_4.Controls.Add(Me.mxtBI_F4)
        Me.grpProg_4.Controls.Add(Me.mxtBQ_F4)
        Me.grpProg_4.Controls.Add(Me.lblSI_F4)
        Me.grpProg_4.Controls.Add(Me.lblSQ_F4)
        Me.grpProg_4.Controls.Add(Me.lblBI_F4)
        Me.grpProg_4.Controls.Add(Me.lblBQ_F4)
        Me.grpProg_4.Controls.Add(Me.lblChaff_4)
        Me.grpProg_4.Controls.Add(Me.mxtSI_C4)
        Me.grpProg_4.Controls.Add(Me.mxtSQ_C4)
        Me.grpProg_4.Controls.Add(Me.mxtBI_C4)
        Me.grpProg_4.Controls.Add(Me.mxtBQ_C4)
        Me.grpProg_4.Controls.Add(Me.lblSI_C4)
        Me.grpProg_4.Controls.Add(Me.lblSQ_C4)
        Me.grpProg_4.Controls.Add(Me.lblBI_C4)
        Me.grpProg_4.Controls.Add(Me.lblBQ_C4)
        Me.grpProg_4.ForeColor = System.Drawing.Color.White
        Me.grpProg_4.Location = New System.Drawing.Point(319, 240)
        Me.grpProg_4.Name = "grpProg_4"
        Me.grpProg_4.Size = New System.Drawing.Size(250, 190)
        Me.grpProg_4.TabIndex = 20
        Me.grpProg_4.TabStop = False
        Me.grpProg_4.Text = "Program 4"
        '
        'txtComment4
        '
        Me.txtComment4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment4.Location = New System.Drawing.Point(82, 162)
        Me.txtComment4.Name = "txtComment4"
        Me.txtComment4.Size = New System.Drawing.Size(140, 22)
        Me.txtComment4.TabIndex = 34
        '
        'lblComment4
        '
        Me.lblComment4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblComment4.Location = New System.Drawing.Point(11, 162)
        Me.lblComment4.Name = "lblComment4"
        Me.lblComment4.Size = New System.Drawing.Size(74, 20)
        Me.lblComment4.TabIndex = 35
        Me.lblComment4.Text = "Comment :"
        '
        'lblFlare_4
        '
        Me.lblFlare_4.AutoSize = True
        Me.lblFlare_4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblFlare_4.Location = New System.Drawing.Point(184, 23)
        Me.lblFlare_4.Name = "lblFlare_4"
        Me.lblFlare_4.Size = New System.Drawing.Size(50, 16)
        Me.lblFlare_4.TabIndex = 17
        Me.lblFlare_4.Text = "FLARE"
        '
        'mxtSI_F4
        '
        Me.mxtSI_F4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_F4.Location = New System.Drawing.Point(182, 134)
        Me.mxtSI_F4.Mask = "0.000"
        Me.mxtSI_F4.Name = "mxtSI_F4"
        Me.mxtSI_F4.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_F4.TabIndex = 33
        Me.mxtSI_F4.Text = "0000"
        '
        'mxtSQ_F4
        '
        Me.mxtSQ_F4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_F4.Location = New System.Drawing.Point(182, 105)
        Me.mxtSQ_F4.Mask = "0"
        Me.mxtSQ_F4.Name = "mxtSQ_F4"
        Me.mxtSQ_F4.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_F4.TabIndex = 32
        Me.mxtSQ_F4.Text = "0"
        '
        'mxtBI_F4
        '
        Me.mxtBI_F4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_F4.Location = New System.Drawing.Point(182, 76)
        Me.mxtBI_F4.Mask = "0.000"
        Me.mxtBI_F4.Name = "mxtBI_F4"
        Me.mxtBI_F4.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_F4.TabIndex = 31
        Me.mxtBI_F4.Text = "0000"
        '
        'mxtBQ_F4
        '
        Me.mxtBQ_F4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_F4.Location = New System.Drawing.Point(182, 47)
        Me.mxtBQ_F4.Mask = "0"
        Me.mxtBQ_F4.Name = "mxtBQ_F4"
        Me.mxtBQ_F4.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_F4.TabIndex = 30
        Me.mxtBQ_F4.Text = "0"
        '
        'lblSI_F4
        '
        Me.lblSI_F4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_F4.Location = New System.Drawing.Point(152, 137)
        Me.lblSI_F4.Name = "lblSI_F4"
        Me.lblSI_F4.Size = New System.Drawing.Size(32, 18)
        Me.lblSI_F4.TabIndex = 12
        Me.lblSI_F4.Text = "SI  :"
        '
        'lblSQ_F4
        '
        Me.lblSQ_F4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_F4.Location = New System.Drawing.Point(152, 108)
        Me.lblSQ_F4.Name = "lblSQ_F4"
        Me.lblSQ_F4.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_F4.TabIndex = 11
        Me.lblSQ_F4.Text = "SQ:"
        '
        'lblBI_F4
        '
        Me.lblBI_F4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_F4.Location = New System.Drawing.Point(152, 79)
        Me.lblBI_F4.Name = "lblBI_F4"
        Me.lblBI_F4.Size = New System.Drawing.Size(32, 18)
        Me.lblBI_F4.TabIndex = 10
        Me.lblBI_F4.Text = "BI  :"
        '
        'lblBQ_F4
        '
        Me.lblBQ_F4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_F4.Location = New System.Drawing.Point(152, 50)
        Me.lblBQ_F4.Name = "lblBQ_F4"
        Me.lblBQ_F4.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_F4.TabIndex = 9
        Me.lblBQ_F4.Text = "BQ:"
        '
        'lblChaff_4
        '
        Me.lblChaff_4.AutoSize = True
        Me.lblChaff_4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblChaff_4.Location = New System.Drawing.Point(83, 23)
        Me.lblChaff_4.Name = "lblChaff_4"
        Me.lblChaff_4.Size = New System.Drawing.Size(51, 16)
        Me.lblChaff_4.TabIndex = 8
        Me.lblChaff_4.Text = "CHAFF"
        '
        'mxtSI_C4
        '
        Me.mxtSI_C4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_C4.Location = New System.Drawing.Point(82, 134)
        Me.mxtSI_C4.Mask = "0.000"
        Me.mxtSI_C4.Name = "mxtSI_C4"
        Me.mxtSI_C4.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_C4.TabIndex = 29
        Me.mxtSI_C4.Text = "0000"
        '
        'mxtSQ_C4
        '
        Me.mxtSQ_C4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_C4.Location = New System.Drawing.Point(82, 105)
        Me.mxtSQ_C4.Mask = "0"
        Me.mxtSQ_C4.Name = "mxtSQ_C4"
        Me.mxtSQ_C4.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_C4.TabIndex = 28
        Me.mxtSQ_C4.Text = "0"
        '
        'mxtBI_C4
        '
        Me.mxtBI_C4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_C4.Location = New System.Drawing.Point(82, 76)
        Me.mxtBI_C4.Mask = "0.000"
        Me.mxtBI_C4.Name = "mxtBI_C4"
        Me.mxtBI_C4.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_C4.TabIndex = 27
        Me.mxtBI_C4.Text = "0000"
        '
        'mxtBQ_C4
        '
        Me.mxtBQ_C4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_C4.Location = New System.Drawing.Point(82, 47)
        Me.mxtBQ_C4.Mask = "0"
        Me.mxtBQ_C4.Name = "mxtBQ_C4"
        Me.mxtBQ_C4.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_C4.TabIndex = 26
        Me.mxtBQ_C4.Text = "0"
        '
        'lblSI_C4
        '
        Me.lblSI_C4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_C4.Location = New System.Drawing.Point(51, 137)
        Me.lblSI_C4.Name = "lblSI_C4"
        Me.lblSI_C4.Size = New System.Drawing.Size(32, 20)
        Me.lblSI_C4.TabIndex = 3
        Me.lblSI_C4.Text = "SI  :"
        '
        'lblSQ_C4
        '
        Me.lblSQ_C4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_C4.Location = New System.Drawing.Point(51, 108)
        Me.lblSQ_C4.Name = "lblSQ_C4"
        Me.lblSQ_C4.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_C4.TabIndex = 2
        Me.lblSQ_C4.Text = "SQ:"
        '
        'lblBI_C4
        '
        Me.lblBI_C4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_C4.Location = New System.Drawing.Point(51, 79)
        Me.lblBI_C4.Name = "lblBI_C4"
        Me.lblBI_C4.Size = New System.Drawing.Size(32, 20)
        Me.lblBI_C4.TabIndex = 1
        Me.lblBI_C4.Text = "BI  :"
        '
        'lblBQ_C4
        '
        Me.lblBQ_C4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_C4.Location = New System.Drawing.Point(51, 50)
        Me.lblBQ_C4.Name = "lblBQ_C4"
        Me.lblBQ_C4.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_C4.TabIndex = 0
        Me.lblBQ_C4.Text = "BQ:"
        '
        'grpProg_3
        '
        Me.grpProg_3.BackColor = System.Drawing.Color.Transparent
        Me.grpProg_3.Controls.Add(Me.txtComment3)
        Me.grpProg_3.Controls.Add(Me.lblComment3)
        Me.grpProg_3.Controls.Add(Me.lblFlare_3)
        Me.grpProg_3.Controls.Add(Me.mxtSI_F3)
        Me.grpProg_3.Controls.Add(Me.mxtSQ_F3)
        Me.grpProg_3.Controls.Add(Me.mxtBI_F3)
        Me.grpProg_3.Controls.Add(Me.mxtBQ_F3)
        Me.grpProg_3.Controls.Add(Me.lblSI_F3)
        Me.grpProg_3.Controls.Add(Me.lblSQ_F3)
        Me.grpProg_3.Controls.Add(Me.lblBI_F3)
        Me.grpProg_3.Controls.Add(Me.lblBQ_F3)
        Me.grpProg_3.Controls.Add(Me.lblChaff_3)
        Me.grpProg_3.Controls.Add(Me.mxtSI_C3)
        Me.grpProg_3.Controls.Add(Me.mxtSQ_C3)
        Me.grpProg_3.Controls.Add(Me.mxtBI_C3)
        Me.grpProg_3.Controls.Add(Me.mxtBQ_C3)
        Me.grpProg_3.Controls.Add(Me.lblSI_C3)
        Me.grpProg_3.Controls.Add(Me.lblSQ_C3)
        Me.grpProg_3.Controls.Add(Me.lblBI_C3)
        Me.grpProg_3.Controls.Add(Me.lblBQ_C3)
        Me.grpProg_3.ForeColor = System.Drawing.Color.White
        Me.grpProg_3.Location = New System.Drawing.Point(43, 240)
        Me.grpProg_3.Name = "grpProg_3"
        Me.grpProg_3.Size = New System.Drawing.Size(250, 190)
        Me.grpProg_3.TabIndex = 19
        Me.grpProg_3.TabStop = False
        Me.grpProg_3.Text = "Program 3"
        '
        'txtComment3
        '
        Me.txtComment3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment3.Location = New System.Drawing.Point(82, 162)
        Me.txtComment3.Name = "txtComment3"
        Me.txtComment3.Size = New System.Drawing.Size(140, 22)
        Me.txtComment3.TabIndex = 26
        '
        'lblComment3
        '
        Me.lblComment3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblComment3.Location = New System.Drawing.Point(11, 162)
        Me.lblComment3.Name = "lblComment3"
        Me.lblComment3.Size = New System.Drawing.Size(74, 20)
        Me.lblComment3.TabIndex = 27
        Me.lblComment3.Text = "Comment :"
        '
        'lblFlare_3
        '
        Me.lblFlare_3.AutoSize = True
        Me.lblFlare_3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblFlare_3.Location = New System.Drawing.Point(184, 23)
        Me.lblFlare_3.Name = "lblFlare_3"
        Me.lblFlare_3.Size = New System.Drawing.Size(50, 16)
        Me.lblFlare_3.TabIndex = 17
        Me.lblFlare_3.Text = "FLARE"
        '
        'mxtSI_F3
        '
        Me.mxtSI_F3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_F3.Location = New System.Drawing.Point(182, 134)
        Me.mxtSI_F3.Mask = "0.000"
        Me.mxtSI_F3.Name = "mxtSI_F3"
        Me.mxtSI_F3.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_F3.TabIndex = 25
        Me.mxtSI_F3.Text = "0000"
        '
        'mxtSQ_F3
        '
        Me.mxtSQ_F3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_F3.Location = New System.Drawing.Point(182, 105)
        Me.mxtSQ_F3.Mask = "0"
        Me.mxtSQ_F3.Name = "mxtSQ_F3"
        Me.mxtSQ_F3.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_F3.TabIndex = 24
        Me.mxtSQ_F3.Text = "0"
        '
        'mxtBI_F3
        '
        Me.mxtBI_F3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_F3.Location = New System.Drawing.Point(182, 76)
        Me.mxtBI_F3.Mask = "0.000"
        Me.mxtBI_F3.Name = "mxtBI_F3"
        Me.mxtBI_F3.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_F3.TabIndex = 23
        Me.mxtBI_F3.Text = "0000"
        '
        'mxtBQ_F3
        '
        Me.mxtBQ_F3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_F3.Location = New System.Drawing.Point(182, 47)
        Me.mxtBQ_F3.Mask = "0"
        Me.mxtBQ_F3.Name = "mxtBQ_F3"
        Me.mxtBQ_F3.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_F3.TabIndex = 22
        Me.mxtBQ_F3.Text = "0"
        '
        'lblSI_F3
        '
        Me.lblSI_F3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_F3.Location = New System.Drawing.Point(152, 137)
        Me.lblSI_F3.Name = "lblSI_F3"
        Me.lblSI_F3.Size = New System.Drawing.Size(32, 18)
        Me.lblSI_F3.TabIndex = 12
        Me.lblSI_F3.Text = "SI  :"
        '
        'lblSQ_F3
        '
        Me.lblSQ_F3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_F3.Location = New System.Drawing.Point(152, 108)
        Me.lblSQ_F3.Name = "lblSQ_F3"
        Me.lblSQ_F3.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_F3.TabIndex = 11
        Me.lblSQ_F3.Text = "SQ:"
        '
        'lblBI_F3
        '
        Me.lblBI_F3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_F3.Location = New System.Drawing.Point(152, 79)
        Me.lblBI_F3.Name = "lblBI_F3"
        Me.lblBI_F3.Size = New System.Drawing.Size(32, 18)
        Me.lblBI_F3.TabIndex = 10
        Me.lblBI_F3.Text = "BI  :"
        '
        'lblBQ_F3
        '
        Me.lblBQ_F3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_F3.Location = New System.Drawing.Point(152, 50)
        Me.lblBQ_F3.Name = "lblBQ_F3"
        Me.lblBQ_F3.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_F3.TabIndex = 9
        Me.lblBQ_F3.Text = "BQ:"
        '
        'lblChaff_3
        '
        Me.lblChaff_3.AutoSize = True
        Me.lblChaff_3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblChaff_3.Location = New System.Drawing.Point(83, 23)
        Me.lblChaff_3.Name = "lblChaff_3"
        Me.lblChaff_3.Size = New System.Drawing.Size(51, 16)
        Me.lblChaff_3.TabIndex = 8
        Me.lblChaff_3.Text = "CHAFF"
        '
        'mxtSI_C3
        '
        Me.mxtSI_C3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_C3.Location = New System.Drawing.Point(82, 134)
        Me.mxtSI_C3.Mask = "0.000"
        Me.mxtSI_C3.Name = "mxtSI_C3"
        Me.mxtSI_C3.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_C3.TabIndex = 21
        Me.mxtSI_C3.Text = "0000"
        '
        'mxtSQ_C3
        '
        Me.mxtSQ_C3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_C3.Location = New System.Drawing.Point(82, 105)
        Me.mxtSQ_C3.Mask = "0"
        Me.mxtSQ_C3.Name = "mxtSQ_C3"
        Me.mxtSQ_C3.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_C3.TabIndex = 20
        Me.mxtSQ_C3.Text = "0"
        '
        'mxtBI_C3
        '
        Me.mxtBI_C3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_C3.Location = New System.Drawing.Point(82, 76)
        Me.mxtBI_C3.Mask = "0.000"
        Me.mxtBI_C3.Name = "mxtBI_C3"
        Me.mxtBI_C3.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_C3.TabIndex = 19
        Me.mxtBI_C3.Text = "0000"
        '
        'mxtBQ_C3
        '
        Me.mxtBQ_C3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_C3.Location = New System.Drawing.Point(82, 47)
        Me.mxtBQ_C3.Mask = "0"
        Me.mxtBQ_C3.Name = "mxtBQ_C3"
        Me.mxtBQ_C3.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_C3.TabIndex = 18
        Me.mxtBQ_C3.Text = "0"
        '
        'lblSI_C3
        '
        Me.lblSI_C3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_C3.Location = New System.Drawing.Point(51, 137)
        Me.lblSI_C3.Name = "lblSI_C3"
        Me.lblSI_C3.Size = New System.Drawing.Size(32, 20)
        Me.lblSI_C3.TabIndex = 3
        Me.lblSI_C3.Text = "SI  :"
        '
        'lblSQ_C3
        '
        Me.lblSQ_C3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_C3.Location = New System.Drawing.Point(51, 108)
        Me.lblSQ_C3.Name = "lblSQ_C3"
        Me.lblSQ_C3.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_C3.TabIndex = 2
        Me.lblSQ_C3.Text = "SQ:"
        '
        'lblBI_C3
        '
        Me.lblBI_C3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_C3.Location = New System.Drawing.Point(51, 79)
        Me.lblBI_C3.Name = "lblBI_C3"
        Me.lblBI_C3.Size = New System.Drawing.Size(32, 20)
        Me.lblBI_C3.TabIndex = 1
        Me.lblBI_C3.Text = "BI  :"
        '
        'lblBQ_C3
        '
        Me.lblBQ_C3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_C3.Location = New System.Drawing.Point(51, 50)
        Me.lblBQ_C3.Name = "lblBQ_C3"
        Me.lblBQ_C3.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_C3.TabIndex = 0
        Me.lblBQ_C3.Text = "BQ:"
        '
        'grpProg_2
        '
        Me.grpProg_2.BackColor = System.Drawing.Color.Transparent
        Me.grpProg_2.Controls.Add(Me.txtComment2)
        Me.grpProg_2.Controls.Add(Me.lblComment2)
        Me.grpProg_2.Controls.Add(Me.lblFlare_2)
        Me.grpProg_2.Controls.Add(Me.mxtSI_F2)
        Me.grpProg_2.Controls.Add(Me.mxtSQ_F2)
        Me.grpProg_2.Controls.Add(Me.mxtBI_F2)
        Me.grpProg_2.Controls.Add(Me.mxtBQ_F2)
        Me.grpProg_2.Controls.Add(Me.lblSI_F2)
        Me.grpProg_2.Controls.Add(Me.lblSQ_F2)
        Me.grpProg_2.Controls.Add(Me.lblBI_F2)
        Me.grpProg_2.Controls.Add(Me.lblBQ_F2)
        Me.grpProg_2.Controls.Add(Me.lblChaff_2)
        Me.grpProg_2.Controls.Add(Me.mxtSI_C2)
        Me.grpProg_2.Controls.Add(Me.mxtSQ_C2)
        Me.grpProg_2.Controls.Add(Me.mxtBI_C2)
        Me.grpProg_2.Controls.Add(Me.mxtBQ_C2)
        Me.grpProg_2.Controls.Add(Me.lblSI_C2)
        Me.grpProg_2.Controls.Add(Me.lblSQ_C2)
        Me.grpProg_2.Controls.Add(Me.lblBI_C2)
        Me.grpProg_2.Controls.Add(Me.lblBQ_C2)
        Me.grpProg_2.ForeColor = System.Drawing.Color.White
        Me.grpProg_2.Location = New System.Drawing.Point(319, 44)
        Me.grpProg_2.Name = "grpProg_2"
        Me.grpProg_2.Size = New System.Drawing.Size(250, 190)
        Me.grpProg_2.TabIndex = 18
        Me.grpProg_2.TabStop = False
        Me.grpProg_2.Text = "Program 2"
        '
        'txtComment2
        '
        Me.txtComment2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment2.Location = New System.Drawing.Point(82, 162)
        Me.txtComment2.Name = "txtComment2"
        Me.txtComment2.Size = New System.Drawing.Size(140, 22)
        Me.txtComment2.TabIndex = 19
        '
        'lblComment2
        '
        Me.lblComment2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblComment2.Location = New System.Drawing.Point(11, 162)
        Me.lblComment2.Name = "lblComment2"
        Me.lblComment2.Size = New System.Drawing.Size(74, 20)
        Me.lblComment2.TabIndex = 20
        Me.lblComment2.Text = "Comment :"
        '
        'lblFlare_2
        '
        Me.lblFlare_2.AutoSize = True
        Me.lblFlare_2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblFlare_2.Location = New System.Drawing.Point(184, 23)
        Me.lblFlare_2.Name = "lblFlare_2"
        Me.lblFlare_2.Size = New System.Drawing.Size(50, 16)
        Me.lblFlare_2.TabIndex = 17
        Me.lblFlare_2.Text = "FLARE"
        '
        'mxtSI_F2
        '
        Me.mxtSI_F2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_F2.Location = New System.Drawing.Point(182, 134)
        Me.mxtSI_F2.Mask = "0.000"
        Me.mxtSI_F2.Name = "mxtSI_F2"
        Me.mxtSI_F2.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_F2.TabIndex = 17
        Me.mxtSI_F2.Text = "0000"
        '
        'mxtSQ_F2
        '
        Me.mxtSQ_F2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_F2.Location = New System.Drawing.Point(182, 105)
        Me.mxtSQ_F2.Mask = "0"
        Me.mxtSQ_F2.Name = "mxtSQ_F2"
        Me.mxtSQ_F2.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_F2.TabIndex = 16
        Me.mxtSQ_F2.Text = "0"
        '
        'mxtBI_F2
        '
        Me.mxtBI_F2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_F2.Location = New System.Drawing.Point(182, 76)
        Me.mxtBI_F2.Mask = "0.000"
        Me.mxtBI_F2.Name = "mxtBI_F2"
        Me.mxtBI_F2.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_F2.TabIndex = 15
        Me.mxtBI_F2.Text = "0000"
        '
        'mxtBQ_F2
        '
        Me.mxtBQ_F2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_F2.Location = New System.Drawing.Point(182, 47)
        Me.mxtBQ_F2.Mask = "0"
        Me.mxtBQ_F2.Name = "mxtBQ_F2"
        Me.mxtBQ_F2.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_F2.TabIndex = 14
        Me.mxtBQ_F2.Text = "0"
        '
        'lblSI_F2
        '
        Me.lblSI_F2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSI_F2.Location = New System.Drawing.Point(152, 137)
        Me.lblSI_F2.Name = "lblSI_F2"
        Me.lblSI_F2.Size = New System.Drawing.Size(32, 18)
        Me.lblSI_F2.TabIndex = 12
        Me.lblSI_F2.Text = "SI  :"
        '
        'lblSQ_F2
        '
        Me.lblSQ_F2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblSQ_F2.Location = New System.Drawing.Point(152, 108)
        Me.lblSQ_F2.Name = "lblSQ_F2"
        Me.lblSQ_F2.Size = New System.Drawing.Size(32, 20)
        Me.lblSQ_F2.TabIndex = 11
        Me.lblSQ_F2.Text = "SQ:"
        '
        'lblBI_F2
        '
        Me.lblBI_F2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBI_F2.Location = New System.Drawing.Point(152, 79)
        Me.lblBI_F2.Name = "lblBI_F2"
        Me.lblBI_F2.Size = New System.Drawing.Size(32, 18)
        Me.lblBI_F2.TabIndex = 10
        Me.lblBI_F2.Text = "BI  :"
        '
        'lblBQ_F2
        '
        Me.lblBQ_F2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblBQ_F2.Location = New System.Drawing.Point(152, 50)
        Me.lblBQ_F2.Name = "lblBQ_F2"
        Me.lblBQ_F2.Size = New System.Drawing.Size(32, 20)
        Me.lblBQ_F2.TabIndex = 9
        Me.lblBQ_F2.Text = "BQ:"
        '
        'lblChaff_2
        '
        Me.lblChaff_2.AutoSize = True
        Me.lblChaff_2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblChaff_2.Location = New System.Drawing.Point(83, 23)
        Me.lblChaff_2.Name = "lblChaff_2"
        Me.lblChaff_2.Size = New System.Drawing.Size(51, 16)
        Me.lblChaff_2.TabIndex = 8
        Me.lblChaff_2.Text = "CHAFF"
        '
        'mxtSI_C2
        '
        Me.mxtSI_C2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSI_C2.Location = New System.Drawing.Point(82, 134)
        Me.mxtSI_C2.Mask = "0.000"
        Me.mxtSI_C2.Name = "mxtSI_C2"
        Me.mxtSI_C2.Size = New System.Drawing.Size(40, 22)
        Me.mxtSI_C2.TabIndex = 13
        Me.mxtSI_C2.Text = "0000"
        '
        'mxtSQ_C2
        '
        Me.mxtSQ_C2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtSQ_C2.Location = New System.Drawing.Point(82, 105)
        Me.mxtSQ_C2.Mask = "0"
        Me.mxtSQ_C2.Name = "mxtSQ_C2"
        Me.mxtSQ_C2.Size = New System.Drawing.Size(20, 22)
        Me.mxtSQ_C2.TabIndex = 12
        Me.mxtSQ_C2.Text = "0"
        '
        'mxtBI_C2
        '
        Me.mxtBI_C2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBI_C2.Location = New System.Drawing.Point(82, 76)
        Me.mxtBI_C2.Mask = "0.000"
        Me.mxtBI_C2.Name = "mxtBI_C2"
        Me.mxtBI_C2.Size = New System.Drawing.Size(40, 22)
        Me.mxtBI_C2.TabIndex = 11
        Me.mxtBI_C2.Text = "0000"
        '
        'mxtBQ_C2
        '
        Me.mxtBQ_C2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.mxtBQ_C2.Location = New System.Drawing.Point(82, 47)
        Me.mxtBQ_C2.Mask = "0"
        Me.mxtBQ_C2.Name = "mxtBQ_C2"
        Me.mxtBQ_C2.Size = New System.Drawing.Size(20, 22)
        Me.mxtBQ_C2.TabIndex = 10
    End Sub

End Class
