Partial Class cntPopUp
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntPopUp))
        Me.pnlDEDData = New System.Windows.Forms.Panel()
        Me.pnlBlocked_3 = New System.Windows.Forms.Panel()
        Me.lblDEDRef = New System.Windows.Forms.Label()
        Me.lblDED_Ref_VRP = New System.Windows.Forms.Label()
        Me.lblDED_Ref_VIP = New System.Windows.Forms.Label()
        Me.pnlDED_Ref_Down = New System.Windows.Forms.Panel()
        Me.lblPUPnmName = New System.Windows.Forms.Label()
        Me.lblPUPnm = New System.Windows.Forms.Label()
        Me.lblVRPnmName = New System.Windows.Forms.Label()
        Me.lblVIPnm = New System.Windows.Forms.Label()
        Me.lblDEDData = New System.Windows.Forms.Label()
        Me.lblTargetHUDval = New System.Windows.Forms.Label()
        Me.lblTargetHUD = New System.Windows.Forms.Label()
        Me.lblOA2nmName = New System.Windows.Forms.Label()
        Me.lblOA1nmName = New System.Windows.Forms.Label()
        Me.lblOA1nm = New System.Windows.Forms.Label()
        Me.lblOA2nm = New System.Windows.Forms.Label()
        Me.pnlDED_Ref_Up = New System.Windows.Forms.Panel()
        Me.pnlDEDpup = New System.Windows.Forms.Panel()
        Me.lblPUPwp = New System.Windows.Forms.Label()
        Me.lblDEDpup_2 = New System.Windows.Forms.Label()
        Me.lblPUPrng = New System.Windows.Forms.Label()
        Me.lblPUPbrg = New System.Windows.Forms.Label()
        Me.lblDEDpup_52 = New System.Windows.Forms.Label()
        Me.lblDEDpup_51 = New System.Windows.Forms.Label()
        Me.lblDEDpup_3 = New System.Windows.Forms.Label()
        Me.lblDEDpup_4 = New System.Windows.Forms.Label()
        Me.lblDEDpup_1 = New System.Windows.Forms.Label()
        Me.lblPUPelv = New System.Windows.Forms.Label()
        Me.lblDEDpup_5 = New System.Windows.Forms.Label()
        Me.pnlDEDOA1 = New System.Windows.Forms.Panel()
        Me.lblOA1elv = New System.Windows.Forms.Label()
        Me.lblOA1brg = New System.Windows.Forms.Label()
        Me.lblOA1rng = New System.Windows.Forms.Label()
        Me.lblOA1wp = New System.Windows.Forms.Label()
        Me.lblDEDOA1_52 = New System.Windows.Forms.Label()
        Me.lblDEDOA1_51 = New System.Windows.Forms.Label()
        Me.lblDEDOA1_5 = New System.Windows.Forms.Label()
        Me.lblDEDOA1_1 = New System.Windows.Forms.Label()
        Me.lblDEDOA1_3 = New System.Windows.Forms.Label()
        Me.lblDEDOA1_4 = New System.Windows.Forms.Label()
        Me.pnlDEDOA2 = New System.Windows.Forms.Panel()
        Me.lblOA2brg = New System.Windows.Forms.Label()
        Me.lblOA2rng = New System.Windows.Forms.Label()
        Me.lblOA2wp = New System.Windows.Forms.Label()
        Me.lblDEDOA2_52 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_51 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_4 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_3 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_1 = New System.Windows.Forms.Label()
        Me.lblOA2elv = New System.Windows.Forms.Label()
        Me.lblDEDOA2_5 = New System.Windows.Forms.Label()
        Me.pnlDEDvip = New System.Windows.Forms.Panel()
        Me.lblVIPwp = New System.Windows.Forms.Label()
        Me.lblVIPelv = New System.Windows.Forms.Label()
        Me.lblVIPrng = New System.Windows.Forms.Label()
        Me.lblVIPbrg = New System.Windows.Forms.Label()
        Me.lblDEDvip_52 = New System.Windows.Forms.Label()
        Me.lblDEDvip_51 = New System.Windows.Forms.Label()
        Me.lblDEDvip_5 = New System.Windows.Forms.Label()
        Me.lblDEDvip_4 = New System.Windows.Forms.Label()
        Me.lblDEDvip_3 = New System.Windows.Forms.Label()
        Me.lblDEDvip_2 = New System.Windows.Forms.Label()
        Me.lblDEDvip_1 = New System.Windows.Forms.Label()
        Me.lblTGT_E = New System.Windows.Forms.Label()
        Me.lblTGT_elv = New System.Windows.Forms.Label()
        Me.lblAttackHdg = New System.Windows.Forms.Label()
        Me.lblG = New System.Windows.Forms.Label()
        Me.lblSec1 = New System.Windows.Forms.Label()
        Me.lblTGT_EW = New System.Windows.Forms.Label()
        Me.lblKTS2 = New System.Windows.Forms.Label()
        Me.lblFeet6 = New System.Windows.Forms.Label()
        Me.lblFeet5 = New System.Windows.Forms.Label()
        Me.lblIP_N = New System.Windows.Forms.Label()
        Me.lblIP_elv = New System.Windows.Forms.Label()
        Me.lblIP_E = New System.Windows.Forms.Label()
        Me.lblDeg6 = New System.Windows.Forms.Label()
        Me.lblTGT_NS = New System.Windows.Forms.Label()
        Me.btnTE = New System.Windows.Forms.Button()
        Me.lblVRPtoPUPdist = New System.Windows.Forms.Label()
        Me.btnCamp = New System.Windows.Forms.Button()
        Me.lblIPelv = New System.Windows.Forms.Label()
        Me.lblTGTelv = New System.Windows.Forms.Label()
        Me.lblIPelv2 = New System.Windows.Forms.Label()
        Me.lblTGTelv2 = New System.Windows.Forms.Label()
        Me.lblIP_EW = New System.Windows.Forms.Label()
        Me.lblIP_NS = New System.Windows.Forms.Label()
        Me.numWaypoint = New System.Windows.Forms.NumericUpDown()
        Me.lblIngressAlt = New System.Windows.Forms.Label()
        Me.lblWaypoint = New System.Windows.Forms.Label()
        Me.lblAODval = New System.Windows.Forms.Label()
        Me.lblVIPtoPUPnm = New System.Windows.Forms.Label()
        Me.lblInputPanel = New System.Windows.Forms.Label()
        Me.lblTAS = New System.Windows.Forms.Label()
        Me.pnlSelections = New System.Windows.Forms.Panel()
        Me.pnlBlocked_1 = New System.Windows.Forms.Panel()
        Me.lblReference = New System.Windows.Forms.Label()
        Me.lblRefDown = New System.Windows.Forms.Label()
        Me.lblRefUp = New System.Windows.Forms.Label()
        Me.grpCoordinates = New System.Windows.Forms.GroupBox()
        Me.lblNewCoordinate = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.lblTGT_N = New System.Windows.Forms.Label()
        Me.lblDeliveryMode = New System.Windows.Forms.Label()
        Me.pnlHighDrag = New System.Windows.Forms.Panel()
        Me.pnlLowDrag = New System.Windows.Forms.Panel()
        Me.lblLowDrag = New System.Windows.Forms.Label()
        Me.lblHighDrag = New System.Windows.Forms.Label()
        Me.lblBomb = New System.Windows.Forms.Label()
        Me.lblSelections = New System.Windows.Forms.Label()
        Me.lblProfile = New System.Windows.Forms.Label()
        Me.lblMAT = New System.Windows.Forms.Label()
        Me.lblLAT = New System.Windows.Forms.Label()
        Me.pnlBomb_Up = New System.Windows.Forms.Panel()
        Me.pnlProfile_Up = New System.Windows.Forms.Panel()
        Me.pnlBomb_Down = New System.Windows.Forms.Panel()
        Me.pnlProfile_Down = New System.Windows.Forms.Panel()
        Me.pnlRefUp = New System.Windows.Forms.Panel()
        Me.pnlRefDown = New System.Windows.Forms.Panel()
        Me.chbOA2 = New System.Windows.Forms.CheckBox()
        Me.lblFeet4 = New System.Windows.Forms.Label()
        Me.lblKts1 = New System.Windows.Forms.Label()
        Me.lblTASval = New System.Windows.Forms.Label()
        Me.pnlAdvancedInput = New System.Windows.Forms.Panel()
        Me.lblSpeedExpl = New System.Windows.Forms.Label()
        Me.lblSec = New System.Windows.Forms.Label()
        Me.lblBombTime = New System.Windows.Forms.Label()
        Me.lblBombFallTime = New System.Windows.Forms.Label()
        Me.lblGS = New System.Windows.Forms.Label()
        Me.lblGsVal = New System.Windows.Forms.Label()
        Me.lblE = New System.Windows.Forms.Label()
        Me.lblS = New System.Windows.Forms.Label()
        Me.lblW = New System.Windows.Forms.Label()
        Me.lblN360 = New System.Windows.Forms.Label()
        Me.lblN = New System.Windows.Forms.Label()
        Me.lblTurnVal = New System.Windows.Forms.Label()
        Me.trbTurn = New System.Windows.Forms.TrackBar()
        Me.lblVrpToPupVal = New System.Windows.Forms.Label()
        Me.trbVrpToPup = New System.Windows.Forms.TrackBar()
        Me.lblAttackHdgVal = New System.Windows.Forms.Label()
        Me.trbHeading = New System.Windows.Forms.TrackBar()
        Me.lblGVal = New System.Windows.Forms.Label()
        Me.trbG = New System.Windows.Forms.TrackBar()
        Me.lblTrackingTimeVal = New System.Windows.Forms.Label()
        Me.trbTrackingTime = New System.Windows.Forms.TrackBar()
        Me.lblCasVal = New System.Windows.Forms.Label()
        Me.trbSpeed = New System.Windows.Forms.TrackBar()
        Me.lblDiveAngleVal = New System.Windows.Forms.Label()
        Me.trbDiveAngle = New System.Windows.Forms.TrackBar()
        Me.lblIngressHeightVal = New System.Windows.Forms.Label()
        Me.trbIngressHeight = New System.Windows.Forms.TrackBar()
        Me.lblReleaseHeightVal = New System.Windows.Forms.Label()
        Me.trbReleaseHeight = New System.Windows.Forms.TrackBar()
        Me.lblAOD = New System.Windows.Forms.Label()
        Me.lblDegree = New System.Windows.Forms.Label()
        Me.lblDiveAngle = New System.Windows.Forms.Label()
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.lblReleaseHeight = New System.Windows.Forms.Label()
        Me.lblTrackingTime = New System.Windows.Forms.Label()
        Me.lblPullingGs = New System.Windows.Forms.Label()
        Me.lblTurnToTarget = New System.Windows.Forms.Label()
        Me.lblDeg1 = New System.Windows.Forms.Label()
        Me.lblZoom = New System.Windows.Forms.Label()
        Me.pnlProfile2_Up = New System.Windows.Forms.Panel()
        Me.lblOffsetAngleVal = New System.Windows.Forms.Label()
        Me.lblOffsetAngle = New System.Windows.Forms.Label()
        Me.lblDeg5 = New System.Windows.Forms.Label()
        Me.lblFeet1 = New System.Windows.Forms.Label()
        Me.lblDeg3 = New System.Windows.Forms.Label()
        Me.lblType2_2 = New System.Windows.Forms.Label()
        Me.lblAngleOffVal = New System.Windows.Forms.Label()
        Me.lblAngleOff = New System.Windows.Forms.Label()
        Me.lblTGT = New System.Windows.Forms.Label()
        Me.lblProf = New System.Windows.Forms.Label()
        Me.lblProfName = New System.Windows.Forms.Label()
        Me.lblType1_2 = New System.Windows.Forms.Label()
        Me.lblOA1 = New System.Windows.Forms.Label()
        Me.picProfile = New System.Windows.Forms.PictureBox()
        Me.lblWP = New System.Windows.Forms.Label()
        Me.pnlProfile2_Down = New System.Windows.Forms.Panel()
        Me.lblPUP = New System.Windows.Forms.Label()
        Me.lblVIP = New System.Windows.Forms.Label()
        Me.pnlProfile = New System.Windows.Forms.Panel()
        Me.chbShowPPTNr = New System.Windows.Forms.CheckBox()
        Me.chbShowPPT = New System.Windows.Forms.CheckBox()
        Me.lblZoomText = New System.Windows.Forms.Label()
        Me.trbZoom = New System.Windows.Forms.TrackBar()
        Me.pnlLabelcover = New System.Windows.Forms.Panel()
        Me.btnSaveMap = New System.Windows.Forms.Button()
        Me.picSatView = New System.Windows.Forms.PictureBox()
        Me.lblTurnPanel = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblHideSelections = New System.Windows.Forms.Label()
        Me.lblShowProfile = New System.Windows.Forms.Label()
        Me.pnlName = New System.Windows.Forms.Panel()
        Me.lblShowSelections = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.pnlSelections_Up = New System.Windows.Forms.Panel()
        Me.pnlSelections_Middle = New System.Windows.Forms.Panel()
        Me.pnlSelections_Down = New System.Windows.Forms.Panel()
        Me.pnlTurns = New System.Windows.Forms.Panel()
        Me.btnSaveDTC = New System.Windows.Forms.Button()
        Me.lblDeg2 = New System.Windows.Forms.Label()
        Me.lblPulldownAltVal = New System.Windows.Forms.Label()
        Me.lblClimbAngleVal = New System.Windows.Forms.Label()
        Me.lblPullHeadingVal = New System.Windows.Forms.Label()
        Me.lblPulldownAlt = New System.Windows.Forms.Label()
        Me.lblClimbAngle = New System.Windows.Forms.Label()
        Me.lblPullHeading = New System.Windows.Forms.Label()
        Me.pnlDEDData.SuspendLayout()
        Me.pnlDEDpup.SuspendLayout()
        Me.pnlDEDOA1.SuspendLayout()
        Me.pnlDEDOA2.SuspendLayout()
        Me.pnlDEDvip.SuspendLayout()
        CType(Me.numWaypoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSelections.SuspendLayout()
        Me.grpCoordinates.SuspendLayout()
        Me.pnlAdvancedInput.SuspendLayout()
        CType(Me.trbTurn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbVrpToPup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbTrackingTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbDiveAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbIngressHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbReleaseHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProfile.SuspendLayout()
        CType(Me.trbZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabelcover.SuspendLayout()
        CType(Me.picSatView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlName.SuspendLayout()
        Me.pnlTurns.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDEDData
        '
        Me.pnlDEDData.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlDEDData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlDEDData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDData.Controls.Add(Me.pnlBlocked_3)
        Me.pnlDEDData.Controls.Add(Me.lblDEDRef)
        Me.pnlDEDData.Controls.Add(Me.lblDED_Ref_VRP)
        Me.pnlDEDData.Controls.Add(Me.lblDED_Ref_VIP)
        Me.pnlDEDData.Controls.Add(Me.pnlDED_Ref_Down)
        Me.pnlDEDData.Controls.Add(Me.lblPUPnmName)
        Me.pnlDEDData.Controls.Add(Me.lblPUPnm)
        Me.pnlDEDData.Controls.Add(Me.lblVRPnmName)
        Me.pnlDEDData.Controls.Add(Me.lblVIPnm)
        Me.pnlDEDData.Controls.Add(Me.lblDEDData)
        Me.pnlDEDData.Controls.Add(Me.lblTargetHUDval)
        Me.pnlDEDData.Controls.Add(Me.lblTargetHUD)
        Me.pnlDEDData.Controls.Add(Me.lblOA2nmName)
        Me.pnlDEDData.Controls.Add(Me.lblOA1nmName)
        Me.pnlDEDData.Controls.Add(Me.lblOA1nm)
        Me.pnlDEDData.Controls.Add(Me.lblOA2nm)
        Me.pnlDEDData.Controls.Add(Me.pnlDED_Ref_Up)
        Me.pnlDEDData.Controls.Add(Me.pnlDEDpup)
        Me.pnlDEDData.Controls.Add(Me.pnlDEDOA1)
        Me.pnlDEDData.Controls.Add(Me.pnlDEDOA2)
        Me.pnlDEDData.Controls.Add(Me.pnlDEDvip)
        Me.pnlDEDData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDEDData.ForeColor = System.Drawing.Color.White
        Me.pnlDEDData.Location = New System.Drawing.Point(526, 15)
        Me.pnlDEDData.Name = "pnlDEDData"
        Me.pnlDEDData.Size = New System.Drawing.Size(475, 670)
        Me.pnlDEDData.TabIndex = 70
        '
        'pnlBlocked_3
        '
        Me.pnlBlocked_3.BackgroundImage = CType(resources.GetObject("pnlBlocked_3.BackgroundImage"), System.Drawing.Image)
        Me.pnlBlocked_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBlocked_3.Location = New System.Drawing.Point(236, 45)
        Me.pnlBlocked_3.Name = "pnlBlocked_3"
        Me.pnlBlocked_3.Size = New System.Drawing.Size(46, 18)
        Me.pnlBlocked_3.TabIndex = 142
        '
        'lblDEDRef
        '
        Me.lblDEDRef.AutoSize = True
        Me.lblDEDRef.BackColor = System.Drawing.Color.Transparent
        Me.lblDEDRef.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDRef.Location = New System.Drawing.Point(125, 62)
        Me.lblDEDRef.Name = "lblDEDRef"
        Me.lblDEDRef.Size = New System.Drawing.Size(64, 14)
        Me.lblDEDRef.TabIndex = 141
        Me.lblDEDRef.Text = "Reference"
        '
        'lblDED_Ref_VRP
        '
        Me.lblDED_Ref_VRP.AutoSize = True
        Me.lblDED_Ref_VRP.BackColor = System.Drawing.Color.Transparent
        Me.lblDED_Ref_VRP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDED_Ref_VRP.Location = New System.Drawing.Point(255, 80)
        Me.lblDED_Ref_VRP.Name = "lblDED_Ref_VRP"
        Me.lblDED_Ref_VRP.Size = New System.Drawing.Size(29, 14)
        Me.lblDED_Ref_VRP.TabIndex = 140
        Me.lblDED_Ref_VRP.Text = "VRP"
        '
        'lblDED_Ref_VIP
        '
        Me.lblDED_Ref_VIP.AutoSize = True
        Me.lblDED_Ref_VIP.BackColor = System.Drawing.Color.Transparent
        Me.lblDED_Ref_VIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDED_Ref_VIP.Location = New System.Drawing.Point(255, 44)
        Me.lblDED_Ref_VIP.Name = "lblDED_Ref_VIP"
        Me.lblDED_Ref_VIP.Size = New System.Drawing.Size(25, 14)
        Me.lblDED_Ref_VIP.TabIndex = 139
        Me.lblDED_Ref_VIP.Text = "VIP"
        '
        'pnlDED_Ref_Down
        '
        Me.pnlDED_Ref_Down.BackColor = System.Drawing.Color.Transparent
        Me.pnlDED_Ref_Down.BackgroundImage = CType(resources.GetObject("pnlDED_Ref_Down.BackgroundImage"), System.Drawing.Image)
        Me.pnlDED_Ref_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlDED_Ref_Down.Location = New System.Drawing.Point(191, 40)
        Me.pnlDED_Ref_Down.Name = "pnlDED_Ref_Down"
        Me.pnlDED_Ref_Down.Size = New System.Drawing.Size(62, 57)
        Me.pnlDED_Ref_Down.TabIndex = 138
        '
        'lblPUPnmName
        '
        Me.lblPUPnmName.AutoSize = True
        Me.lblPUPnmName.BackColor = System.Drawing.Color.Transparent
        Me.lblPUPnmName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPnmName.Location = New System.Drawing.Point(365, 270)
        Me.lblPUPnmName.Name = "lblPUPnmName"
        Me.lblPUPnmName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPUPnmName.Size = New System.Drawing.Size(26, 16)
        Me.lblPUPnmName.TabIndex = 67
        Me.lblPUPnmName.Text = "nm"
        '
        'lblPUPnm
        '
        Me.lblPUPnm.BackColor = System.Drawing.Color.Transparent
        Me.lblPUPnm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPnm.Location = New System.Drawing.Point(329, 270)
        Me.lblPUPnm.Name = "lblPUPnm"
        Me.lblPUPnm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPUPnm.Size = New System.Drawing.Size(40, 16)
        Me.lblPUPnm.TabIndex = 64
        Me.lblPUPnm.Text = "1"
        '
        'lblVRPnmName
        '
        Me.lblVRPnmName.AutoSize = True
        Me.lblVRPnmName.BackColor = System.Drawing.Color.Transparent
        Me.lblVRPnmName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVRPnmName.Location = New System.Drawing.Point(365, 164)
        Me.lblVRPnmName.Name = "lblVRPnmName"
        Me.lblVRPnmName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVRPnmName.Size = New System.Drawing.Size(26, 16)
        Me.lblVRPnmName.TabIndex = 63
        Me.lblVRPnmName.Text = "nm"
        '
        'lblVIPnm
        '
        Me.lblVIPnm.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPnm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPnm.Location = New System.Drawing.Point(329, 164)
        Me.lblVIPnm.Name = "lblVIPnm"
        Me.lblVIPnm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVIPnm.Size = New System.Drawing.Size(40, 16)
        Me.lblVIPnm.TabIndex = 60
        Me.lblVIPnm.Text = "1"
        '
        'lblDEDData
        '
        Me.lblDEDData.AutoSize = True
        Me.lblDEDData.BackColor = System.Drawing.Color.Transparent
        Me.lblDEDData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDData.Location = New System.Drawing.Point(154, 12)
        Me.lblDEDData.Name = "lblDEDData"
        Me.lblDEDData.Size = New System.Drawing.Size(125, 18)
        Me.lblDEDData.TabIndex = 56
        Me.lblDEDData.Text = "DED Data Panel"
        Me.lblDEDData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTargetHUDval
        '
        Me.lblTargetHUDval.BackColor = System.Drawing.Color.Lime
        Me.lblTargetHUDval.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTargetHUDval.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetHUDval.ForeColor = System.Drawing.Color.Black
        Me.lblTargetHUDval.Location = New System.Drawing.Point(274, 533)
        Me.lblTargetHUDval.Name = "lblTargetHUDval"
        Me.lblTargetHUDval.Size = New System.Drawing.Size(48, 24)
        Me.lblTargetHUDval.TabIndex = 23
        Me.lblTargetHUDval.Text = "YES"
        Me.lblTargetHUDval.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTargetHUD
        '
        Me.lblTargetHUD.AutoSize = True
        Me.lblTargetHUD.BackColor = System.Drawing.Color.Transparent
        Me.lblTargetHUD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetHUD.Location = New System.Drawing.Point(110, 538)
        Me.lblTargetHUD.Name = "lblTargetHUD"
        Me.lblTargetHUD.Size = New System.Drawing.Size(149, 16)
        Me.lblTargetHUD.TabIndex = 22
        Me.lblTargetHUD.Text = "Target visible in the HUD"
        '
        'lblOA2nmName
        '
        Me.lblOA2nmName.AutoSize = True
        Me.lblOA2nmName.BackColor = System.Drawing.Color.Transparent
        Me.lblOA2nmName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2nmName.Location = New System.Drawing.Point(365, 466)
        Me.lblOA2nmName.Name = "lblOA2nmName"
        Me.lblOA2nmName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOA2nmName.Size = New System.Drawing.Size(26, 16)
        Me.lblOA2nmName.TabIndex = 19
        Me.lblOA2nmName.Text = "nm"
        '
        'lblOA1nmName
        '
        Me.lblOA1nmName.AutoSize = True
        Me.lblOA1nmName.BackColor = System.Drawing.Color.Transparent
        Me.lblOA1nmName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1nmName.Location = New System.Drawing.Point(365, 360)
        Me.lblOA1nmName.Name = "lblOA1nmName"
        Me.lblOA1nmName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOA1nmName.Size = New System.Drawing.Size(26, 16)
        Me.lblOA1nmName.TabIndex = 20
        Me.lblOA1nmName.Text = "nm"
        '
        'lblOA1nm
        '
        Me.lblOA1nm.BackColor = System.Drawing.Color.Transparent
        Me.lblOA1nm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1nm.Location = New System.Drawing.Point(329, 360)
        Me.lblOA1nm.Name = "lblOA1nm"
        Me.lblOA1nm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA1nm.Size = New System.Drawing.Size(40, 16)
        Me.lblOA1nm.TabIndex = 14
        Me.lblOA1nm.Text = "1"
        '
        'lblOA2nm
        '
        Me.lblOA2nm.BackColor = System.Drawing.Color.Transparent
        Me.lblOA2nm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2nm.Location = New System.Drawing.Point(329, 466)
        Me.lblOA2nm.Name = "lblOA2nm"
        Me.lblOA2nm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA2nm.Size = New System.Drawing.Size(40, 16)
        Me.lblOA2nm.TabIndex = 13
        Me.lblOA2nm.Text = "1"
        '
        'pnlDED_Ref_Up
        '
        Me.pnlDED_Ref_Up.BackColor = System.Drawing.Color.Transparent
        Me.pnlDED_Ref_Up.BackgroundImage = CType(resources.GetObject("pnlDED_Ref_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlDED_Ref_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlDED_Ref_Up.Location = New System.Drawing.Point(191, 40)
        Me.pnlDED_Ref_Up.Name = "pnlDED_Ref_Up"
        Me.pnlDED_Ref_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlDED_Ref_Up.TabIndex = 137
        '
        'pnlDEDpup
        '
        Me.pnlDEDpup.BackColor = System.Drawing.Color.Black
        Me.pnlDEDpup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDpup.Controls.Add(Me.lblPUPwp)
        Me.pnlDEDpup.Controls.Add(Me.lblDEDpup_2)
        Me.pnlDEDpup.Controls.Add(Me.lblPUPrng)
        Me.pnlDEDpup.Controls.Add(Me.lblPUPbrg)
        Me.pnlDEDpup.Controls.Add(Me.lblDEDpup_52)
        Me.pnlDEDpup.Controls.Add(Me.lblDEDpup_51)
        Me.pnlDEDpup.Controls.Add(Me.lblDEDpup_3)
        Me.pnlDEDpup.Controls.Add(Me.lblDEDpup_4)
        Me.pnlDEDpup.Controls.Add(Me.lblDEDpup_1)
        Me.pnlDEDpup.Controls.Add(Me.lblPUPelv)
        Me.pnlDEDpup.Controls.Add(Me.lblDEDpup_5)
        Me.pnlDEDpup.Location = New System.Drawing.Point(95, 209)
        Me.pnlDEDpup.Name = "pnlDEDpup"
        Me.pnlDEDpup.Size = New System.Drawing.Size(234, 96)
        Me.pnlDEDpup.TabIndex = 12
        '
        'lblPUPwp
        '
        Me.lblPUPwp.AutoSize = True
        Me.lblPUPwp.BackColor = System.Drawing.Color.Black
        Me.lblPUPwp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPwp.ForeColor = System.Drawing.Color.Yellow
        Me.lblPUPwp.Location = New System.Drawing.Point(62, 27)
        Me.lblPUPwp.Name = "lblPUPwp"
        Me.lblPUPwp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPUPwp.Size = New System.Drawing.Size(15, 16)
        Me.lblPUPwp.TabIndex = 18
        Me.lblPUPwp.Text = "4"
        '
        'lblDEDpup_2
        '
        Me.lblDEDpup_2.AutoSize = True
        Me.lblDEDpup_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDpup_2.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDpup_2.Location = New System.Drawing.Point(30, 27)
        Me.lblDEDpup_2.Name = "lblDEDpup_2"
        Me.lblDEDpup_2.Size = New System.Drawing.Size(29, 16)
        Me.lblDEDpup_2.TabIndex = 17
        Me.lblDEDpup_2.Text = "VIP"
        '
        'lblPUPrng
        '
        Me.lblPUPrng.BackColor = System.Drawing.Color.Black
        Me.lblPUPrng.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPrng.ForeColor = System.Drawing.Color.Yellow
        Me.lblPUPrng.Location = New System.Drawing.Point(78, 59)
        Me.lblPUPrng.Name = "lblPUPrng"
        Me.lblPUPrng.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPUPrng.Size = New System.Drawing.Size(80, 16)
        Me.lblPUPrng.TabIndex = 15
        Me.lblPUPrng.Text = "1"
        '
        'lblPUPbrg
        '
        Me.lblPUPbrg.BackColor = System.Drawing.Color.Black
        Me.lblPUPbrg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPbrg.ForeColor = System.Drawing.Color.Yellow
        Me.lblPUPbrg.Location = New System.Drawing.Point(78, 43)
        Me.lblPUPbrg.Name = "lblPUPbrg"
        Me.lblPUPbrg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPUPbrg.Size = New System.Drawing.Size(80, 16)
        Me.lblPUPbrg.TabIndex = 14
        Me.lblPUPbrg.Text = "1"
        '
        'lblDEDpup_52
        '
        Me.lblDEDpup_52.AutoSize = True
        Me.lblDEDpup_52.BackColor = System.Drawing.Color.Yellow
        Me.lblDEDpup_52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDpup_52.ForeColor = System.Drawing.Color.Black
        Me.lblDEDpup_52.Location = New System.Drawing.Point(182, 75)
        Me.lblDEDpup_52.Name = "lblDEDpup_52"
        Me.lblDEDpup_52.Size = New System.Drawing.Size(15, 16)
        Me.lblDEDpup_52.TabIndex = 13
        Me.lblDEDpup_52.Text = "X"
        '
        'lblDEDpup_51
        '
        Me.lblDEDpup_51.AutoSize = True
        Me.lblDEDpup_51.BackColor = System.Drawing.Color.Yellow
        Me.lblDEDpup_51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDpup_51.ForeColor = System.Drawing.Color.Black
        Me.lblDEDpup_51.Location = New System.Drawing.Point(78, 75)
        Me.lblDEDpup_51.Name = "lblDEDpup_51"
        Me.lblDEDpup_51.Size = New System.Drawing.Size(15, 16)
        Me.lblDEDpup_51.TabIndex = 12
        Me.lblDEDpup_51.Text = "X"
        '
        'lblDEDpup_3
        '
        Me.lblDEDpup_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDpup_3.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDpup_3.Location = New System.Drawing.Point(30, 43)
        Me.lblDEDpup_3.Name = "lblDEDpup_3"
        Me.lblDEDpup_3.Size = New System.Drawing.Size(155, 16)
        Me.lblDEDpup_3.TabIndex = 10
        Me.lblDEDpup_3.Text = "TBRG                       °"
        '
        'lblDEDpup_4
        '
        Me.lblDEDpup_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDpup_4.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDpup_4.Location = New System.Drawing.Point(30, 59)
        Me.lblDEDpup_4.Name = "lblDEDpup_4"
        Me.lblDEDpup_4.Size = New System.Drawing.Size(155, 16)
        Me.lblDEDpup_4.TabIndex = 9
        Me.lblDEDpup_4.Text = "  RNG                       FT"
        '
        'lblDEDpup_1
        '
        Me.lblDEDpup_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDpup_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDpup_1.Location = New System.Drawing.Point(75, 8)
        Me.lblDEDpup_1.Name = "lblDEDpup_1"
        Me.lblDEDpup_1.Size = New System.Drawing.Size(84, 16)
        Me.lblDEDpup_1.TabIndex = 0
        Me.lblDEDpup_1.Text = "VIP-TO-PUP"
        '
        'lblPUPelv
        '
        Me.lblPUPelv.BackColor = System.Drawing.Color.Black
        Me.lblPUPelv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUPelv.ForeColor = System.Drawing.Color.Yellow
        Me.lblPUPelv.Location = New System.Drawing.Point(94, 75)
        Me.lblPUPelv.Name = "lblPUPelv"
        Me.lblPUPelv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPUPelv.Size = New System.Drawing.Size(64, 16)
        Me.lblPUPelv.TabIndex = 16
        Me.lblPUPelv.Text = "1"
        '
        'lblDEDpup_5
        '
        Me.lblDEDpup_5.AutoSize = True
        Me.lblDEDpup_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDpup_5.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDpup_5.Location = New System.Drawing.Point(30, 75)
        Me.lblDEDpup_5.Name = "lblDEDpup_5"
        Me.lblDEDpup_5.Size = New System.Drawing.Size(153, 16)
        Me.lblDEDpup_5.TabIndex = 11
        Me.lblDEDpup_5.Text = "ELEV                        FT"
        '
        'pnlDEDOA1
        '
        Me.pnlDEDOA1.BackColor = System.Drawing.Color.Black
        Me.pnlDEDOA1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDOA1.Controls.Add(Me.lblOA1elv)
        Me.pnlDEDOA1.Controls.Add(Me.lblOA1brg)
        Me.pnlDEDOA1.Controls.Add(Me.lblOA1rng)
        Me.pnlDEDOA1.Controls.Add(Me.lblOA1wp)
        Me.pnlDEDOA1.Controls.Add(Me.lblDEDOA1_52)
        Me.pnlDEDOA1.Controls.Add(Me.lblDEDOA1_51)
        Me.pnlDEDOA1.Controls.Add(Me.lblDEDOA1_5)
        Me.pnlDEDOA1.Controls.Add(Me.lblDEDOA1_1)
        Me.pnlDEDOA1.Controls.Add(Me.lblDEDOA1_3)
        Me.pnlDEDOA1.Controls.Add(Me.lblDEDOA1_4)
        Me.pnlDEDOA1.Location = New System.Drawing.Point(95, 315)
        Me.pnlDEDOA1.Name = "pnlDEDOA1"
        Me.pnlDEDOA1.Size = New System.Drawing.Size(234, 96)
        Me.pnlDEDOA1.TabIndex = 10
        '
        'lblOA1elv
        '
        Me.lblOA1elv.BackColor = System.Drawing.Color.Black
        Me.lblOA1elv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1elv.ForeColor = System.Drawing.Color.Yellow
        Me.lblOA1elv.Location = New System.Drawing.Point(94, 75)
        Me.lblOA1elv.Name = "lblOA1elv"
        Me.lblOA1elv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA1elv.Size = New System.Drawing.Size(64, 16)
        Me.lblOA1elv.TabIndex = 13
        Me.lblOA1elv.Text = "100"
        '
        'lblOA1brg
        '
        Me.lblOA1brg.BackColor = System.Drawing.Color.Black
        Me.lblOA1brg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1brg.ForeColor = System.Drawing.Color.Yellow
        Me.lblOA1brg.Location = New System.Drawing.Point(78, 59)
        Me.lblOA1brg.Name = "lblOA1brg"
        Me.lblOA1brg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA1brg.Size = New System.Drawing.Size(80, 16)
        Me.lblOA1brg.TabIndex = 12
        Me.lblOA1brg.Text = "1"
        '
        'lblOA1rng
        '
        Me.lblOA1rng.BackColor = System.Drawing.Color.Black
        Me.lblOA1rng.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1rng.ForeColor = System.Drawing.Color.Yellow
        Me.lblOA1rng.Location = New System.Drawing.Point(78, 43)
        Me.lblOA1rng.Name = "lblOA1rng"
        Me.lblOA1rng.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA1rng.Size = New System.Drawing.Size(80, 16)
        Me.lblOA1rng.TabIndex = 11
        Me.lblOA1rng.Text = "1"
        '
        'lblOA1wp
        '
        Me.lblOA1wp.AutoSize = True
        Me.lblOA1wp.BackColor = System.Drawing.Color.Black
        Me.lblOA1wp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1wp.ForeColor = System.Drawing.Color.Yellow
        Me.lblOA1wp.Location = New System.Drawing.Point(196, 8)
        Me.lblOA1wp.Name = "lblOA1wp"
        Me.lblOA1wp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA1wp.Size = New System.Drawing.Size(15, 16)
        Me.lblOA1wp.TabIndex = 19
        Me.lblOA1wp.Text = "4"
        '
        'lblDEDOA1_52
        '
        Me.lblDEDOA1_52.AutoSize = True
        Me.lblDEDOA1_52.BackColor = System.Drawing.Color.Yellow
        Me.lblDEDOA1_52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA1_52.ForeColor = System.Drawing.Color.Black
        Me.lblDEDOA1_52.Location = New System.Drawing.Point(182, 75)
        Me.lblDEDOA1_52.Name = "lblDEDOA1_52"
        Me.lblDEDOA1_52.Size = New System.Drawing.Size(15, 16)
        Me.lblDEDOA1_52.TabIndex = 10
        Me.lblDEDOA1_52.Text = "X"
        '
        'lblDEDOA1_51
        '
        Me.lblDEDOA1_51.AutoSize = True
        Me.lblDEDOA1_51.BackColor = System.Drawing.Color.Yellow
        Me.lblDEDOA1_51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA1_51.ForeColor = System.Drawing.Color.Black
        Me.lblDEDOA1_51.Location = New System.Drawing.Point(78, 75)
        Me.lblDEDOA1_51.Name = "lblDEDOA1_51"
        Me.lblDEDOA1_51.Size = New System.Drawing.Size(15, 16)
        Me.lblDEDOA1_51.TabIndex = 9
        Me.lblDEDOA1_51.Text = "X"
        '
        'lblDEDOA1_5
        '
        Me.lblDEDOA1_5.AutoSize = True
        Me.lblDEDOA1_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA1_5.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA1_5.Location = New System.Drawing.Point(30, 75)
        Me.lblDEDOA1_5.Name = "lblDEDOA1_5"
        Me.lblDEDOA1_5.Size = New System.Drawing.Size(153, 16)
        Me.lblDEDOA1_5.TabIndex = 8
        Me.lblDEDOA1_5.Text = "ELEV                        FT"
        '
        'lblDEDOA1_1
        '
        Me.lblDEDOA1_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA1_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA1_1.Location = New System.Drawing.Point(68, 8)
        Me.lblDEDOA1_1.Name = "lblDEDOA1_1"
        Me.lblDEDOA1_1.Size = New System.Drawing.Size(92, 16)
        Me.lblDEDOA1_1.TabIndex = 0
        Me.lblDEDOA1_1.Text = "DEST      OA1"
        '
        'lblDEDOA1_3
        '
        Me.lblDEDOA1_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA1_3.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA1_3.Location = New System.Drawing.Point(30, 43)
        Me.lblDEDOA1_3.Name = "lblDEDOA1_3"
        Me.lblDEDOA1_3.Size = New System.Drawing.Size(155, 16)
        Me.lblDEDOA1_3.TabIndex = 7
        Me.lblDEDOA1_3.Text = "  RNG                       FT"
        '
        'lblDEDOA1_4
        '
        Me.lblDEDOA1_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA1_4.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA1_4.Location = New System.Drawing.Point(30, 59)
        Me.lblDEDOA1_4.Name = "lblDEDOA1_4"
        Me.lblDEDOA1_4.Size = New System.Drawing.Size(155, 16)
        Me.lblDEDOA1_4.TabIndex = 7
        Me.lblDEDOA1_4.Text = "TBRG                       °"
        '
        'pnlDEDOA2
        '
        Me.pnlDEDOA2.BackColor = System.Drawing.Color.Black
        Me.pnlDEDOA2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDOA2.Controls.Add(Me.lblOA2brg)
        Me.pnlDEDOA2.Controls.Add(Me.lblOA2rng)
        Me.pnlDEDOA2.Controls.Add(Me.lblOA2wp)
        Me.pnlDEDOA2.Controls.Add(Me.lblDEDOA2_52)
        Me.pnlDEDOA2.Controls.Add(Me.lblDEDOA2_51)
        Me.pnlDEDOA2.Controls.Add(Me.lblDEDOA2_4)
        Me.pnlDEDOA2.Controls.Add(Me.lblDEDOA2_3)
        Me.pnlDEDOA2.Controls.Add(Me.lblDEDOA2_1)
        Me.pnlDEDOA2.Controls.Add(Me.lblOA2elv)
        Me.pnlDEDOA2.Controls.Add(Me.lblDEDOA2_5)
        Me.pnlDEDOA2.Location = New System.Drawing.Point(95, 421)
        Me.pnlDEDOA2.Name = "pnlDEDOA2"
        Me.pnlDEDOA2.Size = New System.Drawing.Size(234, 96)
        Me.pnlDEDOA2.TabIndex = 11
        '
        'lblOA2brg
        '
        Me.lblOA2brg.BackColor = System.Drawing.Color.Black
        Me.lblOA2brg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2brg.ForeColor = System.Drawing.Color.Yellow
        Me.lblOA2brg.Location = New System.Drawing.Point(78, 59)
        Me.lblOA2brg.Name = "lblOA2brg"
        Me.lblOA2brg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA2brg.Size = New System.Drawing.Size(80, 16)
        Me.lblOA2brg.TabIndex = 14
        Me.lblOA2brg.Text = "1"
        '
        'lblOA2rng
        '
        Me.lblOA2rng.BackColor = System.Drawing.Color.Black
        Me.lblOA2rng.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2rng.ForeColor = System.Drawing.Color.Yellow
        Me.lblOA2rng.Location = New System.Drawing.Point(78, 43)
        Me.lblOA2rng.Name = "lblOA2rng"
        Me.lblOA2rng.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA2rng.Size = New System.Drawing.Size(80, 16)
        Me.lblOA2rng.TabIndex = 13
        Me.lblOA2rng.Text = "1"
        '
        'lblOA2wp
        '
        Me.lblOA2wp.AutoSize = True
        Me.lblOA2wp.BackColor = System.Drawing.Color.Black
        Me.lblOA2wp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2wp.ForeColor = System.Drawing.Color.Yellow
        Me.lblOA2wp.Location = New System.Drawing.Point(196, 8)
        Me.lblOA2wp.Name = "lblOA2wp"
        Me.lblOA2wp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA2wp.Size = New System.Drawing.Size(15, 16)
        Me.lblOA2wp.TabIndex = 20
        Me.lblOA2wp.Text = "4"
        '
        'lblDEDOA2_52
        '
        Me.lblDEDOA2_52.AutoSize = True
        Me.lblDEDOA2_52.BackColor = System.Drawing.Color.Yellow
        Me.lblDEDOA2_52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA2_52.ForeColor = System.Drawing.Color.Black
        Me.lblDEDOA2_52.Location = New System.Drawing.Point(182, 75)
        Me.lblDEDOA2_52.Name = "lblDEDOA2_52"
        Me.lblDEDOA2_52.Size = New System.Drawing.Size(15, 16)
        Me.lblDEDOA2_52.TabIndex = 12
        Me.lblDEDOA2_52.Text = "X"
        '
        'lblDEDOA2_51
        '
        Me.lblDEDOA2_51.AutoSize = True
        Me.lblDEDOA2_51.BackColor = System.Drawing.Color.Yellow
        Me.lblDEDOA2_51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA2_51.ForeColor = System.Drawing.Color.Black
        Me.lblDEDOA2_51.Location = New System.Drawing.Point(78, 75)
        Me.lblDEDOA2_51.Name = "lblDEDOA2_51"
        Me.lblDEDOA2_51.Size = New System.Drawing.Size(15, 16)
        Me.lblDEDOA2_51.TabIndex = 11
        Me.lblDEDOA2_51.Text = "X"
        '
        'lblDEDOA2_4
        '
        Me.lblDEDOA2_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA2_4.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA2_4.Location = New System.Drawing.Point(30, 59)
        Me.lblDEDOA2_4.Name = "lblDEDOA2_4"
        Me.lblDEDOA2_4.Size = New System.Drawing.Size(155, 16)
        Me.lblDEDOA2_4.TabIndex = 9
        Me.lblDEDOA2_4.Text = "TBRG                       °"
        '
        'lblDEDOA2_3
        '
        Me.lblDEDOA2_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA2_3.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA2_3.Location = New System.Drawing.Point(30, 43)
        Me.lblDEDOA2_3.Name = "lblDEDOA2_3"
        Me.lblDEDOA2_3.Size = New System.Drawing.Size(155, 16)
        Me.lblDEDOA2_3.TabIndex = 8
        Me.lblDEDOA2_3.Text = "  RNG                       FT"
        '
        'lblDEDOA2_1
        '
        Me.lblDEDOA2_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA2_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA2_1.Location = New System.Drawing.Point(68, 8)
        Me.lblDEDOA2_1.Name = "lblDEDOA2_1"
        Me.lblDEDOA2_1.Size = New System.Drawing.Size(88, 16)
        Me.lblDEDOA2_1.TabIndex = 0
        Me.lblDEDOA2_1.Text = "DEST     OA2"
        '
        'lblOA2elv
        '
        Me.lblOA2elv.BackColor = System.Drawing.Color.Black
        Me.lblOA2elv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2elv.ForeColor = System.Drawing.Color.Yellow
        Me.lblOA2elv.Location = New System.Drawing.Point(94, 75)
        Me.lblOA2elv.Name = "lblOA2elv"
        Me.lblOA2elv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOA2elv.Size = New System.Drawing.Size(64, 16)
        Me.lblOA2elv.TabIndex = 15
        Me.lblOA2elv.Text = "0"
        '
        'lblDEDOA2_5
        '
        Me.lblDEDOA2_5.AutoSize = True
        Me.lblDEDOA2_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA2_5.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA2_5.Location = New System.Drawing.Point(30, 75)
        Me.lblDEDOA2_5.Name = "lblDEDOA2_5"
        Me.lblDEDOA2_5.Size = New System.Drawing.Size(153, 16)
        Me.lblDEDOA2_5.TabIndex = 10
        Me.lblDEDOA2_5.Text = "ELEV                        FT"
        '
        'pnlDEDvip
        '
        Me.pnlDEDvip.BackColor = System.Drawing.Color.Black
        Me.pnlDEDvip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDvip.Controls.Add(Me.lblVIPwp)
        Me.pnlDEDvip.Controls.Add(Me.lblVIPelv)
        Me.pnlDEDvip.Controls.Add(Me.lblVIPrng)
        Me.pnlDEDvip.Controls.Add(Me.lblVIPbrg)
        Me.pnlDEDvip.Controls.Add(Me.lblDEDvip_52)
        Me.pnlDEDvip.Controls.Add(Me.lblDEDvip_51)
        Me.pnlDEDvip.Controls.Add(Me.lblDEDvip_5)
        Me.pnlDEDvip.Controls.Add(Me.lblDEDvip_4)
        Me.pnlDEDvip.Controls.Add(Me.lblDEDvip_3)
        Me.pnlDEDvip.Controls.Add(Me.lblDEDvip_2)
        Me.pnlDEDvip.Controls.Add(Me.lblDEDvip_1)
        Me.pnlDEDvip.Location = New System.Drawing.Point(95, 103)
        Me.pnlDEDvip.Name = "pnlDEDvip"
        Me.pnlDEDvip.Size = New System.Drawing.Size(234, 96)
        Me.pnlDEDvip.TabIndex = 9
        '
        'lblVIPwp
        '
        Me.lblVIPwp.AutoSize = True
        Me.lblVIPwp.BackColor = System.Drawing.Color.Black
        Me.lblVIPwp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPwp.ForeColor = System.Drawing.Color.Yellow
        Me.lblVIPwp.Location = New System.Drawing.Point(62, 27)
        Me.lblVIPwp.Name = "lblVIPwp"
        Me.lblVIPwp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVIPwp.Size = New System.Drawing.Size(15, 16)
        Me.lblVIPwp.TabIndex = 10
        Me.lblVIPwp.Text = "4"
        '
        'lblVIPelv
        '
        Me.lblVIPelv.BackColor = System.Drawing.Color.Black
        Me.lblVIPelv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPelv.ForeColor = System.Drawing.Color.Yellow
        Me.lblVIPelv.Location = New System.Drawing.Point(94, 75)
        Me.lblVIPelv.Name = "lblVIPelv"
        Me.lblVIPelv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVIPelv.Size = New System.Drawing.Size(64, 16)
        Me.lblVIPelv.TabIndex = 9
        Me.lblVIPelv.Text = "100"
        '
        'lblVIPrng
        '
        Me.lblVIPrng.BackColor = System.Drawing.Color.Black
        Me.lblVIPrng.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPrng.ForeColor = System.Drawing.Color.Yellow
        Me.lblVIPrng.Location = New System.Drawing.Point(78, 59)
        Me.lblVIPrng.Name = "lblVIPrng"
        Me.lblVIPrng.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVIPrng.Size = New System.Drawing.Size(80, 16)
        Me.lblVIPrng.TabIndex = 8
        Me.lblVIPrng.Text = "1"
        '
        'lblVIPbrg
        '
        Me.lblVIPbrg.BackColor = System.Drawing.Color.Black
        Me.lblVIPbrg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPbrg.ForeColor = System.Drawing.Color.Yellow
        Me.lblVIPbrg.Location = New System.Drawing.Point(78, 43)
        Me.lblVIPbrg.Name = "lblVIPbrg"
        Me.lblVIPbrg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVIPbrg.Size = New System.Drawing.Size(80, 16)
        Me.lblVIPbrg.TabIndex = 7
        Me.lblVIPbrg.Text = "1"
        '
        'lblDEDvip_52
        '
        Me.lblDEDvip_52.AutoSize = True
        Me.lblDEDvip_52.BackColor = System.Drawing.Color.Yellow
        Me.lblDEDvip_52.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDvip_52.ForeColor = System.Drawing.Color.Black
        Me.lblDEDvip_52.Location = New System.Drawing.Point(182, 75)
        Me.lblDEDvip_52.Name = "lblDEDvip_52"
        Me.lblDEDvip_52.Size = New System.Drawing.Size(15, 16)
        Me.lblDEDvip_52.TabIndex = 6
        Me.lblDEDvip_52.Text = "X"
        '
        'lblDEDvip_51
        '
        Me.lblDEDvip_51.AutoSize = True
        Me.lblDEDvip_51.BackColor = System.Drawing.Color.Yellow
        Me.lblDEDvip_51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDvip_51.ForeColor = System.Drawing.Color.Black
        Me.lblDEDvip_51.Location = New System.Drawing.Point(78, 75)
        Me.lblDEDvip_51.Name = "lblDEDvip_51"
        Me.lblDEDvip_51.Size = New System.Drawing.Size(15, 16)
        Me.lblDEDvip_51.TabIndex = 5
        Me.lblDEDvip_51.Text = "X"
        '
        'lblDEDvip_5
        '
        Me.lblDEDvip_5.AutoSize = True
        Me.lblDEDvip_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDvip_5.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDvip_5.Location = New System.Drawing.Point(30, 75)
        Me.lblDEDvip_5.Name = "lblDEDvip_5"
        Me.lblDEDvip_5.Size = New System.Drawing.Size(153, 16)
        Me.lblDEDvip_5.TabIndex = 4
        Me.lblDEDvip_5.Text = "ELEV                        FT"
        '
        'lblDEDvip_4
        '
        Me.lblDEDvip_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDvip_4.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDvip_4.Location = New System.Drawing.Point(30, 59)
        Me.lblDEDvip_4.Name = "lblDEDvip_4"
        Me.lblDEDvip_4.Size = New System.Drawing.Size(155, 16)
        Me.lblDEDvip_4.TabIndex = 3
        Me.lblDEDvip_4.Text = "  RNG                       FT"
        '
        'lblDEDvip_3
        '
        Me.lblDEDvip_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDvip_3.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDvip_3.Location = New System.Drawing.Point(30, 43)
        Me.lblDEDvip_3.Name = "lblDEDvip_3"
        Me.lblDEDvip_3.Size = New System.Drawing.Size(155, 16)
        Me.lblDEDvip_3.TabIndex = 2
        Me.lblDEDvip_3.Text = "TBRG                       °"
        '
        'lblDEDvip_2
        '
        Me.lblDEDvip_2.AutoSize = True
        Me.lblDEDvip_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDvip_2.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDvip_2.Location = New System.Drawing.Point(30, 27)
        Me.lblDEDvip_2.Name = "lblDEDvip_2"
        Me.lblDEDvip_2.Size = New System.Drawing.Size(29, 16)
        Me.lblDEDvip_2.TabIndex = 1
        Me.lblDEDvip_2.Text = "VIP"
        '
        'lblDEDvip_1
        '
        Me.lblDEDvip_1.BackColor = System.Drawing.Color.Black
        Me.lblDEDvip_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDvip_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDvip_1.Location = New System.Drawing.Point(75, 8)
        Me.lblDEDvip_1.Name = "lblDEDvip_1"
        Me.lblDEDvip_1.Size = New System.Drawing.Size(84, 16)
        Me.lblDEDvip_1.TabIndex = 0
        Me.lblDEDvip_1.Text = "VIP-TO-TGT"
        Me.lblDEDvip_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTGT_E
        '
        Me.lblTGT_E.Location = New System.Drawing.Point(51, 144)
        Me.lblTGT_E.Name = "lblTGT_E"
        Me.lblTGT_E.Size = New System.Drawing.Size(64, 20)
        Me.lblTGT_E.TabIndex = 192
        Me.lblTGT_E.Text = "000,00.000"
        Me.lblTGT_E.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTGT_elv
        '
        Me.lblTGT_elv.Location = New System.Drawing.Point(149, 132)
        Me.lblTGT_elv.Name = "lblTGT_elv"
        Me.lblTGT_elv.Size = New System.Drawing.Size(40, 20)
        Me.lblTGT_elv.TabIndex = 193
        Me.lblTGT_elv.Text = "0000"
        Me.lblTGT_elv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAttackHdg
        '
        Me.lblAttackHdg.AutoSize = True
        Me.lblAttackHdg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttackHdg.Location = New System.Drawing.Point(35, 213)
        Me.lblAttackHdg.Name = "lblAttackHdg"
        Me.lblAttackHdg.Size = New System.Drawing.Size(95, 16)
        Me.lblAttackHdg.TabIndex = 137
        Me.lblAttackHdg.Text = "Attack heading"
        Me.lblAttackHdg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblG
        '
        Me.lblG.BackColor = System.Drawing.Color.Transparent
        Me.lblG.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG.Location = New System.Drawing.Point(415, 166)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(15, 16)
        Me.lblG.TabIndex = 136
        Me.lblG.Text = "g"
        '
        'lblSec1
        '
        Me.lblSec1.BackColor = System.Drawing.Color.Transparent
        Me.lblSec1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec1.Location = New System.Drawing.Point(415, 142)
        Me.lblSec1.Name = "lblSec1"
        Me.lblSec1.Size = New System.Drawing.Size(29, 16)
        Me.lblSec1.TabIndex = 135
        Me.lblSec1.Text = "sec"
        '
        'lblTGT_EW
        '
        Me.lblTGT_EW.AutoSize = True
        Me.lblTGT_EW.Location = New System.Drawing.Point(40, 147)
        Me.lblTGT_EW.Name = "lblTGT_EW"
        Me.lblTGT_EW.Size = New System.Drawing.Size(13, 14)
        Me.lblTGT_EW.TabIndex = 190
        Me.lblTGT_EW.Text = "E"
        Me.lblTGT_EW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKTS2
        '
        Me.lblKTS2.AutoSize = True
        Me.lblKTS2.BackColor = System.Drawing.Color.Transparent
        Me.lblKTS2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKTS2.Location = New System.Drawing.Point(415, 94)
        Me.lblKTS2.Name = "lblKTS2"
        Me.lblKTS2.Size = New System.Drawing.Size(65, 16)
        Me.lblKTS2.TabIndex = 134
        Me.lblKTS2.Text = "kts (CAS)"
        '
        'lblFeet6
        '
        Me.lblFeet6.BackColor = System.Drawing.Color.Transparent
        Me.lblFeet6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeet6.Location = New System.Drawing.Point(415, 118)
        Me.lblFeet6.Name = "lblFeet6"
        Me.lblFeet6.Size = New System.Drawing.Size(29, 16)
        Me.lblFeet6.TabIndex = 133
        Me.lblFeet6.Text = "feet"
        '
        'lblFeet5
        '
        Me.lblFeet5.BackColor = System.Drawing.Color.Transparent
        Me.lblFeet5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeet5.Location = New System.Drawing.Point(415, 46)
        Me.lblFeet5.Name = "lblFeet5"
        Me.lblFeet5.Size = New System.Drawing.Size(29, 16)
        Me.lblFeet5.TabIndex = 132
        Me.lblFeet5.Text = "feet"
        '
        'lblIP_N
        '
        Me.lblIP_N.Location = New System.Drawing.Point(51, 195)
        Me.lblIP_N.Name = "lblIP_N"
        Me.lblIP_N.Size = New System.Drawing.Size(64, 20)
        Me.lblIP_N.TabIndex = 194
        Me.lblIP_N.Text = "00,00.000"
        Me.lblIP_N.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP_elv
        '
        Me.lblIP_elv.Location = New System.Drawing.Point(149, 206)
        Me.lblIP_elv.Name = "lblIP_elv"
        Me.lblIP_elv.Size = New System.Drawing.Size(40, 20)
        Me.lblIP_elv.TabIndex = 196
        Me.lblIP_elv.Text = "0000"
        Me.lblIP_elv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP_E
        '
        Me.lblIP_E.Location = New System.Drawing.Point(51, 217)
        Me.lblIP_E.Name = "lblIP_E"
        Me.lblIP_E.Size = New System.Drawing.Size(64, 20)
        Me.lblIP_E.TabIndex = 195
        Me.lblIP_E.Text = "000,00.000"
        Me.lblIP_E.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeg6
        '
        Me.lblDeg6.AutoSize = True
        Me.lblDeg6.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg6.Location = New System.Drawing.Point(415, 70)
        Me.lblDeg6.Name = "lblDeg6"
        Me.lblDeg6.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg6.TabIndex = 126
        Me.lblDeg6.Text = "deg"
        '
        'lblTGT_NS
        '
        Me.lblTGT_NS.AutoSize = True
        Me.lblTGT_NS.Location = New System.Drawing.Point(39, 125)
        Me.lblTGT_NS.Name = "lblTGT_NS"
        Me.lblTGT_NS.Size = New System.Drawing.Size(14, 14)
        Me.lblTGT_NS.TabIndex = 189
        Me.lblTGT_NS.Text = "N"
        Me.lblTGT_NS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnTE
        '
        Me.btnTE.BackColor = System.Drawing.SystemColors.Control
        Me.btnTE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTE.ForeColor = System.Drawing.Color.Black
        Me.btnTE.Location = New System.Drawing.Point(147, 27)
        Me.btnTE.Name = "btnTE"
        Me.btnTE.Size = New System.Drawing.Size(97, 33)
        Me.btnTE.TabIndex = 188
        Me.btnTE.Text = "TE"
        Me.btnTE.UseVisualStyleBackColor = True
        '
        'lblVRPtoPUPdist
        '
        Me.lblVRPtoPUPdist.AutoSize = True
        Me.lblVRPtoPUPdist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVRPtoPUPdist.Location = New System.Drawing.Point(35, 271)
        Me.lblVRPtoPUPdist.Name = "lblVRPtoPUPdist"
        Me.lblVRPtoPUPdist.Size = New System.Drawing.Size(106, 16)
        Me.lblVRPtoPUPdist.TabIndex = 62
        Me.lblVRPtoPUPdist.Text = "VRP to PUP dist"
        '
        'btnCamp
        '
        Me.btnCamp.BackColor = System.Drawing.SystemColors.Control
        Me.btnCamp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCamp.ForeColor = System.Drawing.Color.Black
        Me.btnCamp.Location = New System.Drawing.Point(20, 27)
        Me.btnCamp.Name = "btnCamp"
        Me.btnCamp.Size = New System.Drawing.Size(97, 33)
        Me.btnCamp.TabIndex = 187
        Me.btnCamp.Text = "Campaign"
        Me.btnCamp.UseVisualStyleBackColor = True
        '
        'lblIPelv
        '
        Me.lblIPelv.AutoSize = True
        Me.lblIPelv.Location = New System.Drawing.Point(128, 209)
        Me.lblIPelv.Name = "lblIPelv"
        Me.lblIPelv.Size = New System.Drawing.Size(24, 14)
        Me.lblIPelv.TabIndex = 186
        Me.lblIPelv.Text = "Elv:"
        '
        'lblTGTelv
        '
        Me.lblTGTelv.AutoSize = True
        Me.lblTGTelv.Location = New System.Drawing.Point(128, 135)
        Me.lblTGTelv.Name = "lblTGTelv"
        Me.lblTGTelv.Size = New System.Drawing.Size(24, 14)
        Me.lblTGTelv.TabIndex = 185
        Me.lblTGTelv.Text = "Elv:"
        '
        'lblIPelv2
        '
        Me.lblIPelv2.AutoSize = True
        Me.lblIPelv2.Location = New System.Drawing.Point(188, 209)
        Me.lblIPelv2.Name = "lblIPelv2"
        Me.lblIPelv2.Size = New System.Drawing.Size(26, 14)
        Me.lblIPelv2.TabIndex = 183
        Me.lblIPelv2.Text = "feet"
        '
        'lblTGTelv2
        '
        Me.lblTGTelv2.AutoSize = True
        Me.lblTGTelv2.Location = New System.Drawing.Point(188, 135)
        Me.lblTGTelv2.Name = "lblTGTelv2"
        Me.lblTGTelv2.Size = New System.Drawing.Size(26, 14)
        Me.lblTGTelv2.TabIndex = 181
        Me.lblTGTelv2.Text = "feet"
        '
        'lblIP_EW
        '
        Me.lblIP_EW.AutoSize = True
        Me.lblIP_EW.Location = New System.Drawing.Point(39, 220)
        Me.lblIP_EW.Name = "lblIP_EW"
        Me.lblIP_EW.Size = New System.Drawing.Size(13, 14)
        Me.lblIP_EW.TabIndex = 180
        Me.lblIP_EW.Text = "E"
        Me.lblIP_EW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP_NS
        '
        Me.lblIP_NS.AutoSize = True
        Me.lblIP_NS.Location = New System.Drawing.Point(39, 198)
        Me.lblIP_NS.Name = "lblIP_NS"
        Me.lblIP_NS.Size = New System.Drawing.Size(14, 14)
        Me.lblIP_NS.TabIndex = 126
        Me.lblIP_NS.Text = "N"
        Me.lblIP_NS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numWaypoint
        '
        Me.numWaypoint.Location = New System.Drawing.Point(144, 74)
        Me.numWaypoint.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.numWaypoint.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.numWaypoint.Name = "numWaypoint"
        Me.numWaypoint.Size = New System.Drawing.Size(34, 20)
        Me.numWaypoint.TabIndex = 164
        Me.numWaypoint.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lblIngressAlt
        '
        Me.lblIngressAlt.AutoSize = True
        Me.lblIngressAlt.BackColor = System.Drawing.Color.Transparent
        Me.lblIngressAlt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngressAlt.Location = New System.Drawing.Point(35, 46)
        Me.lblIngressAlt.Name = "lblIngressAlt"
        Me.lblIngressAlt.Size = New System.Drawing.Size(69, 16)
        Me.lblIngressAlt.TabIndex = 39
        Me.lblIngressAlt.Text = "Ingress Alt"
        Me.lblIngressAlt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWaypoint
        '
        Me.lblWaypoint.AutoSize = True
        Me.lblWaypoint.Location = New System.Drawing.Point(86, 77)
        Me.lblWaypoint.Name = "lblWaypoint"
        Me.lblWaypoint.Size = New System.Drawing.Size(57, 14)
        Me.lblWaypoint.TabIndex = 163
        Me.lblWaypoint.Text = "TGT STPT:"
        '
        'lblAODval
        '
        Me.lblAODval.BackColor = System.Drawing.Color.Transparent
        Me.lblAODval.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAODval.Location = New System.Drawing.Point(207, 352)
        Me.lblAODval.Name = "lblAODval"
        Me.lblAODval.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAODval.Size = New System.Drawing.Size(80, 16)
        Me.lblAODval.TabIndex = 143
        Me.lblAODval.Text = "1"
        '
        'lblVIPtoPUPnm
        '
        Me.lblVIPtoPUPnm.AutoSize = True
        Me.lblVIPtoPUPnm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPtoPUPnm.Location = New System.Drawing.Point(415, 271)
        Me.lblVIPtoPUPnm.Name = "lblVIPtoPUPnm"
        Me.lblVIPtoPUPnm.Size = New System.Drawing.Size(26, 16)
        Me.lblVIPtoPUPnm.TabIndex = 58
        Me.lblVIPtoPUPnm.Text = "nm"
        '
        'lblInputPanel
        '
        Me.lblInputPanel.AutoSize = True
        Me.lblInputPanel.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputPanel.Location = New System.Drawing.Point(35, 16)
        Me.lblInputPanel.Name = "lblInputPanel"
        Me.lblInputPanel.Size = New System.Drawing.Size(99, 19)
        Me.lblInputPanel.TabIndex = 57
        Me.lblInputPanel.Text = "Input  Panel"
        Me.lblInputPanel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTAS
        '
        Me.lblTAS.AutoSize = True
        Me.lblTAS.BackColor = System.Drawing.Color.Transparent
        Me.lblTAS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAS.Location = New System.Drawing.Point(84, 327)
        Me.lblTAS.Name = "lblTAS"
        Me.lblTAS.Size = New System.Drawing.Size(32, 16)
        Me.lblTAS.TabIndex = 144
        Me.lblTAS.Text = "TAS"
        '
        'pnlSelections
        '
        Me.pnlSelections.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlSelections.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlSelections.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelections.Controls.Add(Me.pnlBlocked_1)
        Me.pnlSelections.Controls.Add(Me.lblReference)
        Me.pnlSelections.Controls.Add(Me.lblRefDown)
        Me.pnlSelections.Controls.Add(Me.lblRefUp)
        Me.pnlSelections.Controls.Add(Me.grpCoordinates)
        Me.pnlSelections.Controls.Add(Me.lblDeliveryMode)
        Me.pnlSelections.Controls.Add(Me.pnlHighDrag)
        Me.pnlSelections.Controls.Add(Me.pnlLowDrag)
        Me.pnlSelections.Controls.Add(Me.lblLowDrag)
        Me.pnlSelections.Controls.Add(Me.lblHighDrag)
        Me.pnlSelections.Controls.Add(Me.lblBomb)
        Me.pnlSelections.Controls.Add(Me.lblSelections)
        Me.pnlSelections.Controls.Add(Me.lblProfile)
        Me.pnlSelections.Controls.Add(Me.lblMAT)
        Me.pnlSelections.Controls.Add(Me.lblLAT)
        Me.pnlSelections.Controls.Add(Me.pnlBomb_Up)
        Me.pnlSelections.Controls.Add(Me.pnlProfile_Up)
        Me.pnlSelections.Controls.Add(Me.pnlBomb_Down)
        Me.pnlSelections.Controls.Add(Me.pnlProfile_Down)
        Me.pnlSelections.Controls.Add(Me.pnlRefUp)
        Me.pnlSelections.Controls.Add(Me.pnlRefDown)
        Me.pnlSelections.ForeColor = System.Drawing.Color.White
        Me.pnlSelections.Location = New System.Drawing.Point(526, 15)
        Me.pnlSelections.Name = "pnlSelections"
        Me.pnlSelections.Size = New System.Drawing.Size(475, 670)
        Me.pnlSelections.TabIndex = 74
        '
        'pnlBlocked_1
        '
        Me.pnlBlocked_1.BackgroundImage = CType(resources.GetObject("pnlBlocked_1.BackgroundImage"), System.Drawing.Image)
        Me.pnlBlocked_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBlocked_1.Location = New System.Drawing.Point(210, 169)
        Me.pnlBlocked_1.Name = "pnlBlocked_1"
        Me.pnlBlocked_1.Size = New System.Drawing.Size(46, 18)
        Me.pnlBlocked_1.TabIndex = 137
        '
        'lblReference
        '
        Me.lblReference.AutoSize = True
        Me.lblReference.BackColor = System.Drawing.Color.Transparent
        Me.lblReference.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReference.Location = New System.Drawing.Point(167, 148)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(64, 14)
        Me.lblReference.TabIndex = 136
        Me.lblReference.Text = "Reference"
        '
        'lblRefDown
        '
        Me.lblRefDown.AutoSize = True
        Me.lblRefDown.BackColor = System.Drawing.Color.Transparent
        Me.lblRefDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefDown.Location = New System.Drawing.Point(228, 204)
        Me.lblRefDown.Name = "lblRefDown"
        Me.lblRefDown.Size = New System.Drawing.Size(29, 14)
        Me.lblRefDown.TabIndex = 135
        Me.lblRefDown.Text = "VRP"
        '
        'lblRefUp
        '
        Me.lblRefUp.AutoSize = True
        Me.lblRefUp.BackColor = System.Drawing.Color.Transparent
        Me.lblRefUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefUp.Location = New System.Drawing.Point(228, 168)
        Me.lblRefUp.Name = "lblRefUp"
        Me.lblRefUp.Size = New System.Drawing.Size(25, 14)
        Me.lblRefUp.TabIndex = 134
        Me.lblRefUp.Text = "VIP"
        '
        'grpCoordinates
        '
        Me.grpCoordinates.Controls.Add(Me.lblIP_elv)
        Me.grpCoordinates.Controls.Add(Me.lblIP_E)
        Me.grpCoordinates.Controls.Add(Me.lblIP_N)
        Me.grpCoordinates.Controls.Add(Me.lblTGT_elv)
        Me.grpCoordinates.Controls.Add(Me.lblTGT_E)
        Me.grpCoordinates.Controls.Add(Me.lblTGT_EW)
        Me.grpCoordinates.Controls.Add(Me.lblTGT_NS)
        Me.grpCoordinates.Controls.Add(Me.btnTE)
        Me.grpCoordinates.Controls.Add(Me.btnCamp)
        Me.grpCoordinates.Controls.Add(Me.lblIPelv)
        Me.grpCoordinates.Controls.Add(Me.lblTGTelv)
        Me.grpCoordinates.Controls.Add(Me.lblIPelv2)
        Me.grpCoordinates.Controls.Add(Me.lblTGTelv2)
        Me.grpCoordinates.Controls.Add(Me.lblIP_EW)
        Me.grpCoordinates.Controls.Add(Me.lblIP_NS)
        Me.grpCoordinates.Controls.Add(Me.numWaypoint)
        Me.grpCoordinates.Controls.Add(Me.lblWaypoint)
        Me.grpCoordinates.Controls.Add(Me.lblNewCoordinate)
        Me.grpCoordinates.Controls.Add(Me.lblTarget)
        Me.grpCoordinates.Controls.Add(Me.lblTGT_N)
        Me.grpCoordinates.ForeColor = System.Drawing.Color.White
        Me.grpCoordinates.Location = New System.Drawing.Point(84, 246)
        Me.grpCoordinates.Name = "grpCoordinates"
        Me.grpCoordinates.Size = New System.Drawing.Size(264, 247)
        Me.grpCoordinates.TabIndex = 124
        Me.grpCoordinates.TabStop = False
        Me.grpCoordinates.Text = "Coordinates"
        '
        'lblNewCoordinate
        '
        Me.lblNewCoordinate.AutoSize = True
        Me.lblNewCoordinate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewCoordinate.Location = New System.Drawing.Point(47, 179)
        Me.lblNewCoordinate.Name = "lblNewCoordinate"
        Me.lblNewCoordinate.Size = New System.Drawing.Size(95, 16)
        Me.lblNewCoordinate.TabIndex = 162
        Me.lblNewCoordinate.Text = "IP Coordinate"
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget.Location = New System.Drawing.Point(47, 101)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(122, 16)
        Me.lblTarget.TabIndex = 161
        Me.lblTarget.Text = "Target Coordinate"
        '
        'lblTGT_N
        '
        Me.lblTGT_N.Location = New System.Drawing.Point(51, 122)
        Me.lblTGT_N.Name = "lblTGT_N"
        Me.lblTGT_N.Size = New System.Drawing.Size(64, 20)
        Me.lblTGT_N.TabIndex = 191
        Me.lblTGT_N.Text = "00,00.000"
        Me.lblTGT_N.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeliveryMode
        '
        Me.lblDeliveryMode.AutoSize = True
        Me.lblDeliveryMode.Location = New System.Drawing.Point(126, 547)
        Me.lblDeliveryMode.Name = "lblDeliveryMode"
        Me.lblDeliveryMode.Size = New System.Drawing.Size(181, 14)
        Me.lblDeliveryMode.TabIndex = 67
        Me.lblDeliveryMode.Text = "Use CCIP or DTOS as Delivery Mode"
        '
        'pnlHighDrag
        '
        Me.pnlHighDrag.BackColor = System.Drawing.Color.Transparent
        Me.pnlHighDrag.BackgroundImage = CType(resources.GetObject("pnlHighDrag.BackgroundImage"), System.Drawing.Image)
        Me.pnlHighDrag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlHighDrag.Location = New System.Drawing.Point(289, 97)
        Me.pnlHighDrag.Name = "pnlHighDrag"
        Me.pnlHighDrag.Size = New System.Drawing.Size(101, 34)
        Me.pnlHighDrag.TabIndex = 61
        '
        'pnlLowDrag
        '
        Me.pnlLowDrag.BackColor = System.Drawing.Color.Transparent
        Me.pnlLowDrag.BackgroundImage = CType(resources.GetObject("pnlLowDrag.BackgroundImage"), System.Drawing.Image)
        Me.pnlLowDrag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlLowDrag.Location = New System.Drawing.Point(289, 57)
        Me.pnlLowDrag.Name = "pnlLowDrag"
        Me.pnlLowDrag.Size = New System.Drawing.Size(101, 34)
        Me.pnlLowDrag.TabIndex = 60
        '
        'lblLowDrag
        '
        Me.lblLowDrag.AutoSize = True
        Me.lblLowDrag.BackColor = System.Drawing.Color.Transparent
        Me.lblLowDrag.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowDrag.Location = New System.Drawing.Point(228, 70)
        Me.lblLowDrag.Name = "lblLowDrag"
        Me.lblLowDrag.Size = New System.Drawing.Size(59, 14)
        Me.lblLowDrag.TabIndex = 59
        Me.lblLowDrag.Text = "Low Drag"
        '
        'lblHighDrag
        '
        Me.lblHighDrag.AutoSize = True
        Me.lblHighDrag.BackColor = System.Drawing.Color.Transparent
        Me.lblHighDrag.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighDrag.Location = New System.Drawing.Point(228, 107)
        Me.lblHighDrag.Name = "lblHighDrag"
        Me.lblHighDrag.Size = New System.Drawing.Size(59, 14)
        Me.lblHighDrag.TabIndex = 58
        Me.lblHighDrag.Text = "High Drag"
        '
        'lblBomb
        '
        Me.lblBomb.AutoSize = True
        Me.lblBomb.BackColor = System.Drawing.Color.Transparent
        Me.lblBomb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBomb.Location = New System.Drawing.Point(167, 51)
        Me.lblBomb.Name = "lblBomb"
        Me.lblBomb.Size = New System.Drawing.Size(39, 14)
        Me.lblBomb.TabIndex = 57
        Me.lblBomb.Text = "Bomb"
        '
        'lblSelections
        '
        Me.lblSelections.AutoSize = True
        Me.lblSelections.BackColor = System.Drawing.Color.Transparent
        Me.lblSelections.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelections.Location = New System.Drawing.Point(152, 12)
        Me.lblSelections.Name = "lblSelections"
        Me.lblSelections.Size = New System.Drawing.Size(129, 18)
        Me.lblSelections.TabIndex = 56
        Me.lblSelections.Text = "Selections  Panel"
        Me.lblSelections.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProfile
        '
        Me.lblProfile.AutoSize = True
        Me.lblProfile.BackColor = System.Drawing.Color.Transparent
        Me.lblProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfile.Location = New System.Drawing.Point(42, 51)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(43, 14)
        Me.lblProfile.TabIndex = 54
        Me.lblProfile.Text = "Profile"
        '
        'lblMAT
        '
        Me.lblMAT.AutoSize = True
        Me.lblMAT.BackColor = System.Drawing.Color.Transparent
        Me.lblMAT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAT.Location = New System.Drawing.Point(103, 107)
        Me.lblMAT.Name = "lblMAT"
        Me.lblMAT.Size = New System.Drawing.Size(42, 14)
        Me.lblMAT.TabIndex = 51
        Me.lblMAT.Text = "Type 2"
        '
        'lblLAT
        '
        Me.lblLAT.AutoSize = True
        Me.lblLAT.BackColor = System.Drawing.Color.Transparent
        Me.lblLAT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLAT.Location = New System.Drawing.Point(103, 71)
        Me.lblLAT.Name = "lblLAT"
        Me.lblLAT.Size = New System.Drawing.Size(42, 14)
        Me.lblLAT.TabIndex = 50
        Me.lblLAT.Text = "Type 1"
        '
        'pnlBomb_Up
        '
        Me.pnlBomb_Up.BackColor = System.Drawing.Color.Transparent
        Me.pnlBomb_Up.BackgroundImage = CType(resources.GetObject("pnlBomb_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlBomb_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBomb_Up.Location = New System.Drawing.Point(164, 67)
        Me.pnlBomb_Up.Name = "pnlBomb_Up"
        Me.pnlBomb_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlBomb_Up.TabIndex = 11
        '
        'pnlProfile_Up
        '
        Me.pnlProfile_Up.BackColor = System.Drawing.Color.Transparent
        Me.pnlProfile_Up.BackgroundImage = CType(resources.GetObject("pnlProfile_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlProfile_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlProfile_Up.Location = New System.Drawing.Point(39, 67)
        Me.pnlProfile_Up.Name = "pnlProfile_Up"
        Me.pnlProfile_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlProfile_Up.TabIndex = 10
        '
        'pnlBomb_Down
        '
        Me.pnlBomb_Down.BackColor = System.Drawing.Color.Transparent
        Me.pnlBomb_Down.BackgroundImage = CType(resources.GetObject("pnlBomb_Down.BackgroundImage"), System.Drawing.Image)
        Me.pnlBomb_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBomb_Down.Location = New System.Drawing.Point(164, 67)
        Me.pnlBomb_Down.Name = "pnlBomb_Down"
        Me.pnlBomb_Down.Size = New System.Drawing.Size(62, 57)
        Me.pnlBomb_Down.TabIndex = 12
        '
        'pnlProfile_Down
        '
        Me.pnlProfile_Down.BackColor = System.Drawing.Color.Transparent
        Me.pnlProfile_Down.BackgroundImage = CType(resources.GetObject("pnlProfile_Down.BackgroundImage"), System.Drawing.Image)
        Me.pnlProfile_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlProfile_Down.Location = New System.Drawing.Point(39, 67)
        Me.pnlProfile_Down.Name = "pnlProfile_Down"
        Me.pnlProfile_Down.Size = New System.Drawing.Size(62, 57)
        Me.pnlProfile_Down.TabIndex = 11
        '
        'pnlRefUp
        '
        Me.pnlRefUp.BackColor = System.Drawing.Color.Transparent
        Me.pnlRefUp.BackgroundImage = CType(resources.GetObject("pnlRefUp.BackgroundImage"), System.Drawing.Image)
        Me.pnlRefUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRefUp.Location = New System.Drawing.Point(164, 164)
        Me.pnlRefUp.Name = "pnlRefUp"
        Me.pnlRefUp.Size = New System.Drawing.Size(62, 57)
        Me.pnlRefUp.TabIndex = 132
        '
        'pnlRefDown
        '
        Me.pnlRefDown.BackColor = System.Drawing.Color.Transparent
        Me.pnlRefDown.BackgroundImage = CType(resources.GetObject("pnlRefDown.BackgroundImage"), System.Drawing.Image)
        Me.pnlRefDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRefDown.Location = New System.Drawing.Point(164, 164)
        Me.pnlRefDown.Name = "pnlRefDown"
        Me.pnlRefDown.Size = New System.Drawing.Size(62, 57)
        Me.pnlRefDown.TabIndex = 133
        '
        'chbOA2
        '
        Me.chbOA2.AutoSize = True
        Me.chbOA2.Location = New System.Drawing.Point(135, 299)
        Me.chbOA2.Name = "chbOA2"
        Me.chbOA2.Size = New System.Drawing.Size(172, 18)
        Me.chbOA2.TabIndex = 150
        Me.chbOA2.Text = "Place OA2 at the Aim Off Point"
        Me.chbOA2.UseVisualStyleBackColor = True
        '
        'lblFeet4
        '
        Me.lblFeet4.AutoSize = True
        Me.lblFeet4.BackColor = System.Drawing.Color.Transparent
        Me.lblFeet4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeet4.Location = New System.Drawing.Point(315, 352)
        Me.lblFeet4.Name = "lblFeet4"
        Me.lblFeet4.Size = New System.Drawing.Size(29, 16)
        Me.lblFeet4.TabIndex = 149
        Me.lblFeet4.Text = "feet"
        '
        'lblKts1
        '
        Me.lblKts1.AutoSize = True
        Me.lblKts1.BackColor = System.Drawing.Color.Transparent
        Me.lblKts1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKts1.Location = New System.Drawing.Point(241, 327)
        Me.lblKts1.Name = "lblKts1"
        Me.lblKts1.Size = New System.Drawing.Size(26, 16)
        Me.lblKts1.TabIndex = 146
        Me.lblKts1.Text = "kts"
        '
        'lblTASval
        '
        Me.lblTASval.BackColor = System.Drawing.Color.Transparent
        Me.lblTASval.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTASval.Location = New System.Drawing.Point(118, 327)
        Me.lblTASval.Name = "lblTASval"
        Me.lblTASval.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTASval.Size = New System.Drawing.Size(45, 16)
        Me.lblTASval.TabIndex = 145
        Me.lblTASval.Text = "400"
        '
        'pnlAdvancedInput
        '
        Me.pnlAdvancedInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlAdvancedInput.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlAdvancedInput.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAdvancedInput.Controls.Add(Me.lblSpeedExpl)
        Me.pnlAdvancedInput.Controls.Add(Me.lblSec)
        Me.pnlAdvancedInput.Controls.Add(Me.lblBombTime)
        Me.pnlAdvancedInput.Controls.Add(Me.lblBombFallTime)
        Me.pnlAdvancedInput.Controls.Add(Me.lblGS)
        Me.pnlAdvancedInput.Controls.Add(Me.lblGsVal)
        Me.pnlAdvancedInput.Controls.Add(Me.lblE)
        Me.pnlAdvancedInput.Controls.Add(Me.lblS)
        Me.pnlAdvancedInput.Controls.Add(Me.lblW)
        Me.pnlAdvancedInput.Controls.Add(Me.lblN360)
        Me.pnlAdvancedInput.Controls.Add(Me.lblN)
        Me.pnlAdvancedInput.Controls.Add(Me.lblTurnVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbTurn)
        Me.pnlAdvancedInput.Controls.Add(Me.lblVrpToPupVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbVrpToPup)
        Me.pnlAdvancedInput.Controls.Add(Me.lblAttackHdgVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbHeading)
        Me.pnlAdvancedInput.Controls.Add(Me.lblGVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbG)
        Me.pnlAdvancedInput.Controls.Add(Me.lblTrackingTimeVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbTrackingTime)
        Me.pnlAdvancedInput.Controls.Add(Me.lblCasVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbSpeed)
        Me.pnlAdvancedInput.Controls.Add(Me.lblDiveAngleVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbDiveAngle)
        Me.pnlAdvancedInput.Controls.Add(Me.lblIngressHeightVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbIngressHeight)
        Me.pnlAdvancedInput.Controls.Add(Me.lblReleaseHeightVal)
        Me.pnlAdvancedInput.Controls.Add(Me.trbReleaseHeight)
        Me.pnlAdvancedInput.Controls.Add(Me.chbOA2)
        Me.pnlAdvancedInput.Controls.Add(Me.lblFeet4)
        Me.pnlAdvancedInput.Controls.Add(Me.lblKts1)
        Me.pnlAdvancedInput.Controls.Add(Me.lblTASval)
        Me.pnlAdvancedInput.Controls.Add(Me.lblTAS)
        Me.pnlAdvancedInput.Controls.Add(Me.lblAODval)
        Me.pnlAdvancedInput.Controls.Add(Me.lblAOD)
        Me.pnlAdvancedInput.Controls.Add(Me.lblAttackHdg)
        Me.pnlAdvancedInput.Controls.Add(Me.lblG)
        Me.pnlAdvancedInput.Controls.Add(Me.lblSec1)
        Me.pnlAdvancedInput.Controls.Add(Me.lblKTS2)
        Me.pnlAdvancedInput.Controls.Add(Me.lblFeet6)
        Me.pnlAdvancedInput.Controls.Add(Me.lblFeet5)
        Me.pnlAdvancedInput.Controls.Add(Me.lblDeg6)
        Me.pnlAdvancedInput.Controls.Add(Me.lblVRPtoPUPdist)
        Me.pnlAdvancedInput.Controls.Add(Me.lblVIPtoPUPnm)
        Me.pnlAdvancedInput.Controls.Add(Me.lblInputPanel)
        Me.pnlAdvancedInput.Controls.Add(Me.lblIngressAlt)
        Me.pnlAdvancedInput.Controls.Add(Me.lblDegree)
        Me.pnlAdvancedInput.Controls.Add(Me.lblDiveAngle)
        Me.pnlAdvancedInput.Controls.Add(Me.lblSpeed)
        Me.pnlAdvancedInput.Controls.Add(Me.lblReleaseHeight)
        Me.pnlAdvancedInput.Controls.Add(Me.lblTrackingTime)
        Me.pnlAdvancedInput.Controls.Add(Me.lblPullingGs)
        Me.pnlAdvancedInput.Controls.Add(Me.lblTurnToTarget)
        Me.pnlAdvancedInput.ForeColor = System.Drawing.Color.White
        Me.pnlAdvancedInput.Location = New System.Drawing.Point(13, 89)
        Me.pnlAdvancedInput.Name = "pnlAdvancedInput"
        Me.pnlAdvancedInput.Size = New System.Drawing.Size(507, 413)
        Me.pnlAdvancedInput.TabIndex = 71
        '
        'lblSpeedExpl
        '
        Me.lblSpeedExpl.AutoSize = True
        Me.lblSpeedExpl.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeedExpl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeedExpl.Location = New System.Drawing.Point(278, 327)
        Me.lblSpeedExpl.Name = "lblSpeedExpl"
        Me.lblSpeedExpl.Size = New System.Drawing.Size(165, 16)
        Me.lblSpeedExpl.TabIndex = 179
        Me.lblSpeedExpl.Text = "(at 2000' and dive angle 15)"
        '
        'lblSec
        '
        Me.lblSec.AutoSize = True
        Me.lblSec.BackColor = System.Drawing.Color.Transparent
        Me.lblSec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec.Location = New System.Drawing.Point(314, 378)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(29, 16)
        Me.lblSec.TabIndex = 178
        Me.lblSec.Text = "sec"
        '
        'lblBombTime
        '
        Me.lblBombTime.BackColor = System.Drawing.Color.Transparent
        Me.lblBombTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBombTime.Location = New System.Drawing.Point(247, 378)
        Me.lblBombTime.Name = "lblBombTime"
        Me.lblBombTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBombTime.Size = New System.Drawing.Size(40, 16)
        Me.lblBombTime.TabIndex = 177
        Me.lblBombTime.Text = "1"
        '
        'lblBombFallTime
        '
        Me.lblBombFallTime.AutoSize = True
        Me.lblBombFallTime.BackColor = System.Drawing.Color.Transparent
        Me.lblBombFallTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBombFallTime.Location = New System.Drawing.Point(132, 378)
        Me.lblBombFallTime.Name = "lblBombFallTime"
        Me.lblBombFallTime.Size = New System.Drawing.Size(99, 16)
        Me.lblBombFallTime.TabIndex = 176
        Me.lblBombFallTime.Text = "Bomb Fall Time"
        '
        'lblGS
        '
        Me.lblGS.AutoSize = True
        Me.lblGS.BackColor = System.Drawing.Color.Transparent
        Me.lblGS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGS.Location = New System.Drawing.Point(180, 327)
        Me.lblGS.Name = "lblGS"
        Me.lblGS.Size = New System.Drawing.Size(27, 16)
        Me.lblGS.TabIndex = 175
        Me.lblGS.Text = "GS"
        '
        'lblGsVal
        '
        Me.lblGsVal.BackColor = System.Drawing.Color.Transparent
        Me.lblGsVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGsVal.Location = New System.Drawing.Point(193, 327)
        Me.lblGsVal.Name = "lblGsVal"
        Me.lblGsVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblGsVal.Size = New System.Drawing.Size(45, 16)
        Me.lblGsVal.TabIndex = 174
        Me.lblGsVal.Text = "400"
        '
        'lblE
        '
        Me.lblE.AutoSize = True
        Me.lblE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE.Location = New System.Drawing.Point(201, 239)
        Me.lblE.Name = "lblE"
        Me.lblE.Size = New System.Drawing.Size(17, 16)
        Me.lblE.TabIndex = 173
        Me.lblE.Text = "E"
        '
        'lblS
        '
        Me.lblS.AutoSize = True
        Me.lblS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblS.Location = New System.Drawing.Point(253, 239)
        Me.lblS.Name = "lblS"
        Me.lblS.Size = New System.Drawing.Size(17, 16)
        Me.lblS.TabIndex = 172
        Me.lblS.Text = "S"
        '
        'lblW
        '
        Me.lblW.AutoSize = True
        Me.lblW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblW.Location = New System.Drawing.Point(301, 239)
        Me.lblW.Name = "lblW"
        Me.lblW.Size = New System.Drawing.Size(21, 16)
        Me.lblW.TabIndex = 171
        Me.lblW.Text = "W"
        '
        'lblN360
        '
        Me.lblN360.AutoSize = True
        Me.lblN360.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN360.Location = New System.Drawing.Point(354, 239)
        Me.lblN360.Name = "lblN360"
        Me.lblN360.Size = New System.Drawing.Size(17, 16)
        Me.lblN360.TabIndex = 170
        Me.lblN360.Text = "N"
        '
        'lblN
        '
        Me.lblN.AutoSize = True
        Me.lblN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN.Location = New System.Drawing.Point(151, 239)
        Me.lblN.Name = "lblN"
        Me.lblN.Size = New System.Drawing.Size(17, 16)
        Me.lblN.TabIndex = 169
        Me.lblN.Text = "N"
        '
        'lblTurnVal
        '
        Me.lblTurnVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurnVal.Location = New System.Drawing.Point(378, 190)
        Me.lblTurnVal.Name = "lblTurnVal"
        Me.lblTurnVal.Size = New System.Drawing.Size(39, 18)
        Me.lblTurnVal.TabIndex = 168
        Me.lblTurnVal.Text = "Right"
        Me.lblTurnVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbTurn
        '
        Me.trbTurn.AutoSize = False
        Me.trbTurn.LargeChange = 1
        Me.trbTurn.Location = New System.Drawing.Point(145, 186)
        Me.trbTurn.Maximum = 1
        Me.trbTurn.Name = "trbTurn"
        Me.trbTurn.Size = New System.Drawing.Size(230, 22)
        Me.trbTurn.TabIndex = 167
        Me.trbTurn.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbTurn.Value = 1
        '
        'lblVrpToPupVal
        '
        Me.lblVrpToPupVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVrpToPupVal.Location = New System.Drawing.Point(379, 271)
        Me.lblVrpToPupVal.Name = "lblVrpToPupVal"
        Me.lblVrpToPupVal.Size = New System.Drawing.Size(39, 13)
        Me.lblVrpToPupVal.TabIndex = 166
        Me.lblVrpToPupVal.Text = "5"
        Me.lblVrpToPupVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbVrpToPup
        '
        Me.trbVrpToPup.AutoSize = False
        Me.trbVrpToPup.LargeChange = 1
        Me.trbVrpToPup.Location = New System.Drawing.Point(145, 268)
        Me.trbVrpToPup.Maximum = 5
        Me.trbVrpToPup.Minimum = 1
        Me.trbVrpToPup.Name = "trbVrpToPup"
        Me.trbVrpToPup.Size = New System.Drawing.Size(230, 22)
        Me.trbVrpToPup.TabIndex = 165
        Me.trbVrpToPup.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbVrpToPup.Value = 5
        '
        'lblAttackHdgVal
        '
        Me.lblAttackHdgVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttackHdgVal.Location = New System.Drawing.Point(379, 213)
        Me.lblAttackHdgVal.Name = "lblAttackHdgVal"
        Me.lblAttackHdgVal.Size = New System.Drawing.Size(39, 13)
        Me.lblAttackHdgVal.TabIndex = 164
        Me.lblAttackHdgVal.Text = "5"
        Me.lblAttackHdgVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbHeading
        '
        Me.trbHeading.AutoSize = False
        Me.trbHeading.LargeChange = 1
        Me.trbHeading.Location = New System.Drawing.Point(145, 210)
        Me.trbHeading.Maximum = 360
        Me.trbHeading.Name = "trbHeading"
        Me.trbHeading.Size = New System.Drawing.Size(230, 32)
        Me.trbHeading.TabIndex = 163
        Me.trbHeading.TickFrequency = 90
        Me.trbHeading.Value = 6
        '
        'lblGVal
        '
        Me.lblGVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGVal.Location = New System.Drawing.Point(379, 166)
        Me.lblGVal.Name = "lblGVal"
        Me.lblGVal.Size = New System.Drawing.Size(39, 13)
        Me.lblGVal.TabIndex = 162
        Me.lblGVal.Text = "5"
        Me.lblGVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbG
        '
        Me.trbG.AutoSize = False
        Me.trbG.Location = New System.Drawing.Point(145, 163)
        Me.trbG.Maximum = 60
        Me.trbG.Minimum = 20
        Me.trbG.Name = "trbG"
        Me.trbG.Size = New System.Drawing.Size(230, 22)
        Me.trbG.SmallChange = 5
        Me.trbG.TabIndex = 161
        Me.trbG.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbG.Value = 20
        '
        'lblTrackingTimeVal
        '
        Me.lblTrackingTimeVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrackingTimeVal.Location = New System.Drawing.Point(379, 142)
        Me.lblTrackingTimeVal.Name = "lblTrackingTimeVal"
        Me.lblTrackingTimeVal.Size = New System.Drawing.Size(39, 13)
        Me.lblTrackingTimeVal.TabIndex = 160
        Me.lblTrackingTimeVal.Text = "5"
        Me.lblTrackingTimeVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbTrackingTime
        '
        Me.trbTrackingTime.AutoSize = False
        Me.trbTrackingTime.LargeChange = 1
        Me.trbTrackingTime.Location = New System.Drawing.Point(145, 139)
        Me.trbTrackingTime.Minimum = 1
        Me.trbTrackingTime.Name = "trbTrackingTime"
        Me.trbTrackingTime.Size = New System.Drawing.Size(230, 22)
        Me.trbTrackingTime.TabIndex = 159
        Me.trbTrackingTime.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbTrackingTime.Value = 10
        '
        'lblCasVal
        '
        Me.lblCasVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCasVal.Location = New System.Drawing.Point(379, 94)
        Me.lblCasVal.Name = "lblCasVal"
        Me.lblCasVal.Size = New System.Drawing.Size(39, 13)
        Me.lblCasVal.TabIndex = 158
        Me.lblCasVal.Text = "300"
        Me.lblCasVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbSpeed
        '
        Me.trbSpeed.AutoSize = False
        Me.trbSpeed.Location = New System.Drawing.Point(145, 91)
        Me.trbSpeed.Maximum = 550
        Me.trbSpeed.Minimum = 300
        Me.trbSpeed.Name = "trbSpeed"
        Me.trbSpeed.Size = New System.Drawing.Size(230, 22)
        Me.trbSpeed.SmallChange = 5
        Me.trbSpeed.TabIndex = 157
        Me.trbSpeed.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbSpeed.Value = 300
        '
        'lblDiveAngleVal
        '
        Me.lblDiveAngleVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiveAngleVal.Location = New System.Drawing.Point(379, 70)
        Me.lblDiveAngleVal.Name = "lblDiveAngleVal"
        Me.lblDiveAngleVal.Size = New System.Drawing.Size(39, 13)
        Me.lblDiveAngleVal.TabIndex = 156
        Me.lblDiveAngleVal.Text = "30"
        Me.lblDiveAngleVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbDiveAngle
        '
        Me.trbDiveAngle.AutoSize = False
        Me.trbDiveAngle.LargeChange = 1
        Me.trbDiveAngle.Location = New System.Drawing.Point(145, 67)
        Me.trbDiveAngle.Maximum = 45
        Me.trbDiveAngle.Minimum = 10
        Me.trbDiveAngle.Name = "trbDiveAngle"
        Me.trbDiveAngle.Size = New System.Drawing.Size(230, 22)
        Me.trbDiveAngle.TabIndex = 155
        Me.trbDiveAngle.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbDiveAngle.Value = 10
        '
        'lblIngressHeightVal
        '
        Me.lblIngressHeightVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngressHeightVal.Location = New System.Drawing.Point(379, 46)
        Me.lblIngressHeightVal.Name = "lblIngressHeightVal"
        Me.lblIngressHeightVal.Size = New System.Drawing.Size(39, 13)
        Me.lblIngressHeightVal.TabIndex = 154
        Me.lblIngressHeightVal.Text = "300"
        Me.lblIngressHeightVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbIngressHeight
        '
        Me.trbIngressHeight.AutoSize = False
        Me.trbIngressHeight.LargeChange = 1
        Me.trbIngressHeight.Location = New System.Drawing.Point(145, 43)
        Me.trbIngressHeight.Maximum = 5
        Me.trbIngressHeight.Minimum = 1
        Me.trbIngressHeight.Name = "trbIngressHeight"
        Me.trbIngressHeight.Size = New System.Drawing.Size(230, 22)
        Me.trbIngressHeight.TabIndex = 153
        Me.trbIngressHeight.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbIngressHeight.Value = 3
        '
        'lblReleaseHeightVal
        '
        Me.lblReleaseHeightVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseHeightVal.Location = New System.Drawing.Point(369, 118)
        Me.lblReleaseHeightVal.Name = "lblReleaseHeightVal"
        Me.lblReleaseHeightVal.Size = New System.Drawing.Size(49, 13)
        Me.lblReleaseHeightVal.TabIndex = 152
        Me.lblReleaseHeightVal.Text = "10000"
        Me.lblReleaseHeightVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbReleaseHeight
        '
        Me.trbReleaseHeight.AutoSize = False
        Me.trbReleaseHeight.LargeChange = 1
        Me.trbReleaseHeight.Location = New System.Drawing.Point(145, 115)
        Me.trbReleaseHeight.Maximum = 100
        Me.trbReleaseHeight.Minimum = 1
        Me.trbReleaseHeight.Name = "trbReleaseHeight"
        Me.trbReleaseHeight.Size = New System.Drawing.Size(230, 22)
        Me.trbReleaseHeight.TabIndex = 151
        Me.trbReleaseHeight.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbReleaseHeight.Value = 100
        '
        'lblAOD
        '
        Me.lblAOD.AutoSize = True
        Me.lblAOD.BackColor = System.Drawing.Color.Transparent
        Me.lblAOD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAOD.Location = New System.Drawing.Point(130, 351)
        Me.lblAOD.Name = "lblAOD"
        Me.lblAOD.Size = New System.Drawing.Size(78, 16)
        Me.lblAOD.TabIndex = 142
        Me.lblAOD.Text = "Aim Off Dist"
        '
        'lblDegree
        '
        Me.lblDegree.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDegree.Location = New System.Drawing.Point(415, 213)
        Me.lblDegree.Name = "lblDegree"
        Me.lblDegree.Size = New System.Drawing.Size(40, 16)
        Me.lblDegree.TabIndex = 38
        Me.lblDegree.Text = "deg"
        '
        'lblDiveAngle
        '
        Me.lblDiveAngle.AutoSize = True
        Me.lblDiveAngle.BackColor = System.Drawing.Color.Transparent
        Me.lblDiveAngle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiveAngle.Location = New System.Drawing.Point(35, 70)
        Me.lblDiveAngle.Name = "lblDiveAngle"
        Me.lblDiveAngle.Size = New System.Drawing.Size(68, 16)
        Me.lblDiveAngle.TabIndex = 28
        Me.lblDiveAngle.Text = "Dive Angle"
        Me.lblDiveAngle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeed.Location = New System.Drawing.Point(35, 94)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(45, 16)
        Me.lblSpeed.TabIndex = 30
        Me.lblSpeed.Text = "Speed"
        Me.lblSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReleaseHeight
        '
        Me.lblReleaseHeight.AutoSize = True
        Me.lblReleaseHeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseHeight.Location = New System.Drawing.Point(35, 118)
        Me.lblReleaseHeight.Name = "lblReleaseHeight"
        Me.lblReleaseHeight.Size = New System.Drawing.Size(96, 16)
        Me.lblReleaseHeight.TabIndex = 32
        Me.lblReleaseHeight.Text = "Release Height"
        Me.lblReleaseHeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTrackingTime
        '
        Me.lblTrackingTime.AutoSize = True
        Me.lblTrackingTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrackingTime.Location = New System.Drawing.Point(35, 142)
        Me.lblTrackingTime.Name = "lblTrackingTime"
        Me.lblTrackingTime.Size = New System.Drawing.Size(89, 16)
        Me.lblTrackingTime.TabIndex = 34
        Me.lblTrackingTime.Text = "Tracking Time"
        Me.lblTrackingTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPullingGs
        '
        Me.lblPullingGs.AutoSize = True
        Me.lblPullingGs.BackColor = System.Drawing.Color.Transparent
        Me.lblPullingGs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPullingGs.ForeColor = System.Drawing.Color.White
        Me.lblPullingGs.Location = New System.Drawing.Point(35, 166)
        Me.lblPullingGs.Name = "lblPullingGs"
        Me.lblPullingGs.Size = New System.Drawing.Size(70, 16)
        Me.lblPullingGs.TabIndex = 37
        Me.lblPullingGs.Text = "Pulling G's"
        Me.lblPullingGs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTurnToTarget
        '
        Me.lblTurnToTarget.AutoSize = True
        Me.lblTurnToTarget.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurnToTarget.Location = New System.Drawing.Point(35, 190)
        Me.lblTurnToTarget.Name = "lblTurnToTarget"
        Me.lblTurnToTarget.Size = New System.Drawing.Size(89, 16)
        Me.lblTurnToTarget.TabIndex = 26
        Me.lblTurnToTarget.Text = "Turn To Target"
        Me.lblTurnToTarget.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDeg1
        '
        Me.lblDeg1.AutoSize = True
        Me.lblDeg1.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg1.Location = New System.Drawing.Point(212, 41)
        Me.lblDeg1.Name = "lblDeg1"
        Me.lblDeg1.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg1.TabIndex = 70
        Me.lblDeg1.Text = "deg"
        '
        'lblZoom
        '
        Me.lblZoom.Location = New System.Drawing.Point(420, 643)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(36, 14)
        Me.lblZoom.TabIndex = 140
        Me.lblZoom.Text = "100%"
        '
        'pnlProfile2_Up
        '
        Me.pnlProfile2_Up.BackColor = System.Drawing.Color.Transparent
        Me.pnlProfile2_Up.BackgroundImage = CType(resources.GetObject("pnlProfile2_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlProfile2_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlProfile2_Up.Location = New System.Drawing.Point(16, 51)
        Me.pnlProfile2_Up.Name = "pnlProfile2_Up"
        Me.pnlProfile2_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlProfile2_Up.TabIndex = 78
        '
        'lblOffsetAngleVal
        '
        Me.lblOffsetAngleVal.BackColor = System.Drawing.Color.Transparent
        Me.lblOffsetAngleVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffsetAngleVal.Location = New System.Drawing.Point(134, 41)
        Me.lblOffsetAngleVal.Name = "lblOffsetAngleVal"
        Me.lblOffsetAngleVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblOffsetAngleVal.Size = New System.Drawing.Size(80, 16)
        Me.lblOffsetAngleVal.TabIndex = 69
        Me.lblOffsetAngleVal.Text = "1"
        '
        'lblOffsetAngle
        '
        Me.lblOffsetAngle.AutoSize = True
        Me.lblOffsetAngle.BackColor = System.Drawing.Color.Transparent
        Me.lblOffsetAngle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffsetAngle.Location = New System.Drawing.Point(35, 41)
        Me.lblOffsetAngle.Name = "lblOffsetAngle"
        Me.lblOffsetAngle.Size = New System.Drawing.Size(78, 16)
        Me.lblOffsetAngle.TabIndex = 68
        Me.lblOffsetAngle.Text = "Offset Angle"
        '
        'lblDeg5
        '
        Me.lblDeg5.AutoSize = True
        Me.lblDeg5.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg5.Location = New System.Drawing.Point(213, 134)
        Me.lblDeg5.Name = "lblDeg5"
        Me.lblDeg5.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg5.TabIndex = 66
        Me.lblDeg5.Text = "deg"
        '
        'lblFeet1
        '
        Me.lblFeet1.AutoSize = True
        Me.lblFeet1.BackColor = System.Drawing.Color.Transparent
        Me.lblFeet1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeet1.Location = New System.Drawing.Point(213, 112)
        Me.lblFeet1.Name = "lblFeet1"
        Me.lblFeet1.Size = New System.Drawing.Size(29, 16)
        Me.lblFeet1.TabIndex = 63
        Me.lblFeet1.Text = "feet"
        '
        'lblDeg3
        '
        Me.lblDeg3.AutoSize = True
        Me.lblDeg3.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg3.Location = New System.Drawing.Point(213, 88)
        Me.lblDeg3.Name = "lblDeg3"
        Me.lblDeg3.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg3.TabIndex = 61
        Me.lblDeg3.Text = "deg"
        '
        'lblType2_2
        '
        Me.lblType2_2.AutoSize = True
        Me.lblType2_2.BackColor = System.Drawing.Color.Transparent
        Me.lblType2_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType2_2.Location = New System.Drawing.Point(80, 91)
        Me.lblType2_2.Name = "lblType2_2"
        Me.lblType2_2.Size = New System.Drawing.Size(42, 14)
        Me.lblType2_2.TabIndex = 81
        Me.lblType2_2.Text = "Type 2"
        '
        'lblAngleOffVal
        '
        Me.lblAngleOffVal.BackColor = System.Drawing.Color.Transparent
        Me.lblAngleOffVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAngleOffVal.Location = New System.Drawing.Point(135, 134)
        Me.lblAngleOffVal.Name = "lblAngleOffVal"
        Me.lblAngleOffVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAngleOffVal.Size = New System.Drawing.Size(80, 16)
        Me.lblAngleOffVal.TabIndex = 65
        Me.lblAngleOffVal.Text = "1"
        '
        'lblAngleOff
        '
        Me.lblAngleOff.AutoSize = True
        Me.lblAngleOff.BackColor = System.Drawing.Color.Transparent
        Me.lblAngleOff.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAngleOff.Location = New System.Drawing.Point(36, 134)
        Me.lblAngleOff.Name = "lblAngleOff"
        Me.lblAngleOff.Size = New System.Drawing.Size(61, 16)
        Me.lblAngleOff.TabIndex = 64
        Me.lblAngleOff.Text = "Angle Off"
        '
        'lblTGT
        '
        Me.lblTGT.AutoSize = True
        Me.lblTGT.BackColor = System.Drawing.Color.Black
        Me.lblTGT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTGT.ForeColor = System.Drawing.Color.Red
        Me.lblTGT.Location = New System.Drawing.Point(32, 3)
        Me.lblTGT.Name = "lblTGT"
        Me.lblTGT.Size = New System.Drawing.Size(27, 14)
        Me.lblTGT.TabIndex = 6
        Me.lblTGT.Text = "TGT"
        '
        'lblProf
        '
        Me.lblProf.AutoSize = True
        Me.lblProf.BackColor = System.Drawing.Color.Transparent
        Me.lblProf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProf.Location = New System.Drawing.Point(19, 35)
        Me.lblProf.Name = "lblProf"
        Me.lblProf.Size = New System.Drawing.Size(43, 14)
        Me.lblProf.TabIndex = 80
        Me.lblProf.Text = "Profile"
        '
        'lblProfName
        '
        Me.lblProfName.AutoSize = True
        Me.lblProfName.BackColor = System.Drawing.Color.Transparent
        Me.lblProfName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfName.Location = New System.Drawing.Point(166, 12)
        Me.lblProfName.Name = "lblProfName"
        Me.lblProfName.Size = New System.Drawing.Size(101, 18)
        Me.lblProfName.TabIndex = 56
        Me.lblProfName.Text = "Profile  Panel"
        Me.lblProfName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblType1_2
        '
        Me.lblType1_2.AutoSize = True
        Me.lblType1_2.BackColor = System.Drawing.Color.Transparent
        Me.lblType1_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType1_2.Location = New System.Drawing.Point(80, 54)
        Me.lblType1_2.Name = "lblType1_2"
        Me.lblType1_2.Size = New System.Drawing.Size(42, 14)
        Me.lblType1_2.TabIndex = 82
        Me.lblType1_2.Text = "Type 1"
        '
        'lblOA1
        '
        Me.lblOA1.AutoSize = True
        Me.lblOA1.BackColor = System.Drawing.Color.Black
        Me.lblOA1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1.ForeColor = System.Drawing.Color.Lime
        Me.lblOA1.Location = New System.Drawing.Point(3, 3)
        Me.lblOA1.Name = "lblOA1"
        Me.lblOA1.Size = New System.Drawing.Size(29, 14)
        Me.lblOA1.TabIndex = 5
        Me.lblOA1.Text = "OA1"
        '
        'picProfile
        '
        Me.picProfile.BackColor = System.Drawing.Color.White
        Me.picProfile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picProfile.ErrorImage = Nothing
        Me.picProfile.InitialImage = Nothing
        Me.picProfile.Location = New System.Drawing.Point(126, 37)
        Me.picProfile.Name = "picProfile"
        Me.picProfile.Size = New System.Drawing.Size(324, 150)
        Me.picProfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picProfile.TabIndex = 60
        Me.picProfile.TabStop = False
        '
        'lblWP
        '
        Me.lblWP.AutoSize = True
        Me.lblWP.BackColor = System.Drawing.Color.Black
        Me.lblWP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWP.ForeColor = System.Drawing.Color.LightBlue
        Me.lblWP.Location = New System.Drawing.Point(29, 17)
        Me.lblWP.Name = "lblWP"
        Me.lblWP.Size = New System.Drawing.Size(32, 14)
        Me.lblWP.TabIndex = 4
        Me.lblWP.Text = "STPT"
        '
        'pnlProfile2_Down
        '
        Me.pnlProfile2_Down.BackColor = System.Drawing.Color.Transparent
        Me.pnlProfile2_Down.BackgroundImage = CType(resources.GetObject("pnlProfile2_Down.BackgroundImage"), System.Drawing.Image)
        Me.pnlProfile2_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlProfile2_Down.Location = New System.Drawing.Point(16, 51)
        Me.pnlProfile2_Down.Name = "pnlProfile2_Down"
        Me.pnlProfile2_Down.Size = New System.Drawing.Size(62, 57)
        Me.pnlProfile2_Down.TabIndex = 79
        '
        'lblPUP
        '
        Me.lblPUP.AutoSize = True
        Me.lblPUP.BackColor = System.Drawing.Color.Black
        Me.lblPUP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUP.ForeColor = System.Drawing.Color.Magenta
        Me.lblPUP.Location = New System.Drawing.Point(3, 17)
        Me.lblPUP.Name = "lblPUP"
        Me.lblPUP.Size = New System.Drawing.Size(26, 14)
        Me.lblPUP.TabIndex = 3
        Me.lblPUP.Text = "PUP"
        '
        'lblVIP
        '
        Me.lblVIP.AutoSize = True
        Me.lblVIP.BackColor = System.Drawing.Color.Black
        Me.lblVIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIP.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblVIP.Location = New System.Drawing.Point(3, 31)
        Me.lblVIP.Name = "lblVIP"
        Me.lblVIP.Size = New System.Drawing.Size(23, 14)
        Me.lblVIP.TabIndex = 2
        Me.lblVIP.Text = "VIP"
        '
        'pnlProfile
        '
        Me.pnlProfile.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlProfile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlProfile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlProfile.Controls.Add(Me.chbShowPPTNr)
        Me.pnlProfile.Controls.Add(Me.chbShowPPT)
        Me.pnlProfile.Controls.Add(Me.lblZoomText)
        Me.pnlProfile.Controls.Add(Me.trbZoom)
        Me.pnlProfile.Controls.Add(Me.pnlLabelcover)
        Me.pnlProfile.Controls.Add(Me.btnSaveMap)
        Me.pnlProfile.Controls.Add(Me.lblZoom)
        Me.pnlProfile.Controls.Add(Me.lblType2_2)
        Me.pnlProfile.Controls.Add(Me.lblProf)
        Me.pnlProfile.Controls.Add(Me.picProfile)
        Me.pnlProfile.Controls.Add(Me.lblProfName)
        Me.pnlProfile.Controls.Add(Me.lblType1_2)
        Me.pnlProfile.Controls.Add(Me.picSatView)
        Me.pnlProfile.Controls.Add(Me.pnlProfile2_Up)
        Me.pnlProfile.Controls.Add(Me.pnlProfile2_Down)
        Me.pnlProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlProfile.ForeColor = System.Drawing.Color.White
        Me.pnlProfile.Location = New System.Drawing.Point(526, 13)
        Me.pnlProfile.Name = "pnlProfile"
        Me.pnlProfile.Size = New System.Drawing.Size(475, 670)
        Me.pnlProfile.TabIndex = 75
        '
        'chbShowPPTNr
        '
        Me.chbShowPPTNr.AutoSize = True
        Me.chbShowPPTNr.Location = New System.Drawing.Point(17, 140)
        Me.chbShowPPTNr.Name = "chbShowPPTNr"
        Me.chbShowPPTNr.Size = New System.Drawing.Size(93, 18)
        Me.chbShowPPTNr.TabIndex = 169
        Me.chbShowPPTNr.Text = "Show PPT NR"
        Me.chbShowPPTNr.UseVisualStyleBackColor = True
        '
        'chbShowPPT
        '
        Me.chbShowPPT.AutoSize = True
        Me.chbShowPPT.Checked = True
        Me.chbShowPPT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbShowPPT.Location = New System.Drawing.Point(17, 120)
        Me.chbShowPPT.Name = "chbShowPPT"
        Me.chbShowPPT.Size = New System.Drawing.Size(76, 18)
        Me.chbShowPPT.TabIndex = 168
        Me.chbShowPPT.Text = "Show PPT"
        Me.chbShowPPT.UseVisualStyleBackColor = True
        '
        'lblZoomText
        '
        Me.lblZoomText.Location = New System.Drawing.Point(20, 643)
        Me.lblZoomText.Name = "lblZoomText"
        Me.lblZoomText.Size = New System.Drawing.Size(36, 14)
        Me.lblZoomText.TabIndex = 167
        Me.lblZoomText.Text = "Zoom"
        '
        'trbZoom
        '
        Me.trbZoom.AutoSize = False
        Me.trbZoom.LargeChange = 1
        Me.trbZoom.Location = New System.Drawing.Point(62, 639)
        Me.trbZoom.Maximum = 100
        Me.trbZoom.Name = "trbZoom"
        Me.trbZoom.Size = New System.Drawing.Size(346, 22)
        Me.trbZoom.TabIndex = 166
        Me.trbZoom.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbZoom.Value = 5
        '
        'pnlLabelcover
        '
        Me.pnlLabelcover.BackColor = System.Drawing.Color.Black
        Me.pnlLabelcover.Controls.Add(Me.lblOA1)
        Me.pnlLabelcover.Controls.Add(Me.lblVIP)
        Me.pnlLabelcover.Controls.Add(Me.lblTGT)
        Me.pnlLabelcover.Controls.Add(Me.lblPUP)
        Me.pnlLabelcover.Controls.Add(Me.lblWP)
        Me.pnlLabelcover.Location = New System.Drawing.Point(16, 199)
        Me.pnlLabelcover.Name = "pnlLabelcover"
        Me.pnlLabelcover.Size = New System.Drawing.Size(62, 46)
        Me.pnlLabelcover.TabIndex = 143
        '
        'btnSaveMap
        '
        Me.btnSaveMap.ForeColor = System.Drawing.Color.Black
        Me.btnSaveMap.Location = New System.Drawing.Point(16, 164)
        Me.btnSaveMap.Name = "btnSaveMap"
        Me.btnSaveMap.Size = New System.Drawing.Size(90, 23)
        Me.btnSaveMap.TabIndex = 142
        Me.btnSaveMap.Text = "Save Map"
        Me.btnSaveMap.UseVisualStyleBackColor = True
        '
        'picSatView
        '
        Me.picSatView.BackColor = System.Drawing.Color.Black
        Me.picSatView.Location = New System.Drawing.Point(16, 199)
        Me.picSatView.Name = "picSatView"
        Me.picSatView.Size = New System.Drawing.Size(435, 435)
        Me.picSatView.TabIndex = 141
        Me.picSatView.TabStop = False
        '
        'lblTurnPanel
        '
        Me.lblTurnPanel.AutoSize = True
        Me.lblTurnPanel.BackColor = System.Drawing.Color.Transparent
        Me.lblTurnPanel.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurnPanel.Location = New System.Drawing.Point(35, 10)
        Me.lblTurnPanel.Name = "lblTurnPanel"
        Me.lblTurnPanel.Size = New System.Drawing.Size(138, 19)
        Me.lblTurnPanel.TabIndex = 58
        Me.lblTurnPanel.Text = "Turn  Data  Panel"
        Me.lblTurnPanel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.BackColor = System.Drawing.Color.Transparent
        Me.lblMode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.Location = New System.Drawing.Point(259, 27)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(38, 14)
        Me.lblMode.TabIndex = 54
        Me.lblMode.Text = "Mode"
        '
        'lblHideSelections
        '
        Me.lblHideSelections.AutoSize = True
        Me.lblHideSelections.BackColor = System.Drawing.Color.Transparent
        Me.lblHideSelections.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHideSelections.Location = New System.Drawing.Point(364, 9)
        Me.lblHideSelections.Name = "lblHideSelections"
        Me.lblHideSelections.Size = New System.Drawing.Size(65, 14)
        Me.lblHideSelections.TabIndex = 41
        Me.lblHideSelections.Text = "Selections"
        '
        'lblShowProfile
        '
        Me.lblShowProfile.AutoSize = True
        Me.lblShowProfile.BackColor = System.Drawing.Color.Transparent
        Me.lblShowProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowProfile.Location = New System.Drawing.Point(364, 27)
        Me.lblShowProfile.Name = "lblShowProfile"
        Me.lblShowProfile.Size = New System.Drawing.Size(43, 14)
        Me.lblShowProfile.TabIndex = 43
        Me.lblShowProfile.Text = "Profile"
        '
        'pnlName
        '
        Me.pnlName.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlName.Controls.Add(Me.lblMode)
        Me.pnlName.Controls.Add(Me.lblShowProfile)
        Me.pnlName.Controls.Add(Me.lblHideSelections)
        Me.pnlName.Controls.Add(Me.lblShowSelections)
        Me.pnlName.Controls.Add(Me.lblName)
        Me.pnlName.Controls.Add(Me.pnlSelections_Up)
        Me.pnlName.Controls.Add(Me.pnlSelections_Middle)
        Me.pnlName.Controls.Add(Me.pnlSelections_Down)
        Me.pnlName.ForeColor = System.Drawing.Color.White
        Me.pnlName.Location = New System.Drawing.Point(13, 13)
        Me.pnlName.Name = "pnlName"
        Me.pnlName.Size = New System.Drawing.Size(507, 70)
        Me.pnlName.TabIndex = 72
        '
        'lblShowSelections
        '
        Me.lblShowSelections.AutoSize = True
        Me.lblShowSelections.BackColor = System.Drawing.Color.Transparent
        Me.lblShowSelections.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowSelections.Location = New System.Drawing.Point(364, 45)
        Me.lblShowSelections.Name = "lblShowSelections"
        Me.lblShowSelections.Size = New System.Drawing.Size(53, 14)
        Me.lblShowSelections.TabIndex = 40
        Me.lblShowSelections.Text = "DED Data"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Arial", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(52, 18)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(109, 32)
        Me.lblName.TabIndex = 37
        Me.lblName.Text = "Pop Up"
        '
        'pnlSelections_Up
        '
        Me.pnlSelections_Up.BackColor = System.Drawing.Color.Transparent
        Me.pnlSelections_Up.BackgroundImage = CType(resources.GetObject("pnlSelections_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlSelections_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSelections_Up.Location = New System.Drawing.Point(299, 5)
        Me.pnlSelections_Up.Name = "pnlSelections_Up"
        Me.pnlSelections_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlSelections_Up.TabIndex = 38
        '
        'pnlSelections_Middle
        '
        Me.pnlSelections_Middle.BackColor = System.Drawing.Color.Transparent
        Me.pnlSelections_Middle.BackgroundImage = CType(resources.GetObject("pnlSelections_Middle.BackgroundImage"), System.Drawing.Image)
        Me.pnlSelections_Middle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSelections_Middle.Location = New System.Drawing.Point(299, 5)
        Me.pnlSelections_Middle.Name = "pnlSelections_Middle"
        Me.pnlSelections_Middle.Size = New System.Drawing.Size(62, 57)
        Me.pnlSelections_Middle.TabIndex = 44
        '
        'pnlSelections_Down
        '
        Me.pnlSelections_Down.BackColor = System.Drawing.Color.Transparent
        Me.pnlSelections_Down.BackgroundImage = CType(resources.GetObject("pnlSelections_Down.BackgroundImage"), System.Drawing.Image)
        Me.pnlSelections_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSelections_Down.Location = New System.Drawing.Point(299, 5)
        Me.pnlSelections_Down.Name = "pnlSelections_Down"
        Me.pnlSelections_Down.Size = New System.Drawing.Size(62, 57)
        Me.pnlSelections_Down.TabIndex = 39
        '
        'pnlTurns
        '
        Me.pnlTurns.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlTurns.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlTurns.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTurns.Controls.Add(Me.btnSaveDTC)
        Me.pnlTurns.Controls.Add(Me.lblDeg1)
        Me.pnlTurns.Controls.Add(Me.lblOffsetAngleVal)
        Me.pnlTurns.Controls.Add(Me.lblOffsetAngle)
        Me.pnlTurns.Controls.Add(Me.lblDeg5)
        Me.pnlTurns.Controls.Add(Me.lblAngleOffVal)
        Me.pnlTurns.Controls.Add(Me.lblAngleOff)
        Me.pnlTurns.Controls.Add(Me.lblFeet1)
        Me.pnlTurns.Controls.Add(Me.lblDeg3)
        Me.pnlTurns.Controls.Add(Me.lblDeg2)
        Me.pnlTurns.Controls.Add(Me.lblTurnPanel)
        Me.pnlTurns.Controls.Add(Me.lblPulldownAltVal)
        Me.pnlTurns.Controls.Add(Me.lblClimbAngleVal)
        Me.pnlTurns.Controls.Add(Me.lblPullHeadingVal)
        Me.pnlTurns.Controls.Add(Me.lblPulldownAlt)
        Me.pnlTurns.Controls.Add(Me.lblClimbAngle)
        Me.pnlTurns.Controls.Add(Me.lblPullHeading)
        Me.pnlTurns.ForeColor = System.Drawing.Color.White
        Me.pnlTurns.Location = New System.Drawing.Point(13, 510)
        Me.pnlTurns.Name = "pnlTurns"
        Me.pnlTurns.Size = New System.Drawing.Size(507, 175)
        Me.pnlTurns.TabIndex = 73
        '
        'btnSaveDTC
        '
        Me.btnSaveDTC.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveDTC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDTC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDTC.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDTC.Location = New System.Drawing.Point(322, 74)
        Me.btnSaveDTC.Name = "btnSaveDTC"
        Me.btnSaveDTC.Size = New System.Drawing.Size(108, 30)
        Me.btnSaveDTC.TabIndex = 158
        Me.btnSaveDTC.Text = "Save to DTC"
        Me.btnSaveDTC.UseVisualStyleBackColor = False
        '
        'lblDeg2
        '
        Me.lblDeg2.AutoSize = True
        Me.lblDeg2.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg2.Location = New System.Drawing.Point(213, 64)
        Me.lblDeg2.Name = "lblDeg2"
        Me.lblDeg2.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg2.TabIndex = 60
        Me.lblDeg2.Text = "deg"
        '
        'lblPulldownAltVal
        '
        Me.lblPulldownAltVal.BackColor = System.Drawing.Color.Transparent
        Me.lblPulldownAltVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPulldownAltVal.Location = New System.Drawing.Point(135, 112)
        Me.lblPulldownAltVal.Name = "lblPulldownAltVal"
        Me.lblPulldownAltVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPulldownAltVal.Size = New System.Drawing.Size(80, 16)
        Me.lblPulldownAltVal.TabIndex = 18
        Me.lblPulldownAltVal.Text = "1"
        '
        'lblClimbAngleVal
        '
        Me.lblClimbAngleVal.BackColor = System.Drawing.Color.Transparent
        Me.lblClimbAngleVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClimbAngleVal.Location = New System.Drawing.Point(135, 88)
        Me.lblClimbAngleVal.Name = "lblClimbAngleVal"
        Me.lblClimbAngleVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblClimbAngleVal.Size = New System.Drawing.Size(80, 16)
        Me.lblClimbAngleVal.TabIndex = 17
        Me.lblClimbAngleVal.Text = "1"
        '
        'lblPullHeadingVal
        '
        Me.lblPullHeadingVal.BackColor = System.Drawing.Color.Transparent
        Me.lblPullHeadingVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPullHeadingVal.Location = New System.Drawing.Point(135, 64)
        Me.lblPullHeadingVal.Name = "lblPullHeadingVal"
        Me.lblPullHeadingVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPullHeadingVal.Size = New System.Drawing.Size(80, 16)
        Me.lblPullHeadingVal.TabIndex = 16
        Me.lblPullHeadingVal.Text = "1"
        '
        'lblPulldownAlt
        '
        Me.lblPulldownAlt.AutoSize = True
        Me.lblPulldownAlt.BackColor = System.Drawing.Color.Transparent
        Me.lblPulldownAlt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPulldownAlt.Location = New System.Drawing.Point(36, 112)
        Me.lblPulldownAlt.Name = "lblPulldownAlt"
        Me.lblPulldownAlt.Size = New System.Drawing.Size(99, 16)
        Me.lblPulldownAlt.TabIndex = 13
        Me.lblPulldownAlt.Text = "Pulldown height"
        '
        'lblClimbAngle
        '
        Me.lblClimbAngle.AutoSize = True
        Me.lblClimbAngle.BackColor = System.Drawing.Color.Transparent
        Me.lblClimbAngle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClimbAngle.Location = New System.Drawing.Point(36, 88)
        Me.lblClimbAngle.Name = "lblClimbAngle"
        Me.lblClimbAngle.Size = New System.Drawing.Size(77, 16)
        Me.lblClimbAngle.TabIndex = 12
        Me.lblClimbAngle.Text = "Climb Angle"
        '
        'lblPullHeading
        '
        Me.lblPullHeading.AutoSize = True
        Me.lblPullHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblPullHeading.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPullHeading.Location = New System.Drawing.Point(36, 64)
        Me.lblPullHeading.Name = "lblPullHeading"
        Me.lblPullHeading.Size = New System.Drawing.Size(81, 16)
        Me.lblPullHeading.TabIndex = 11
        Me.lblPullHeading.Text = "Pull Heading"
        '
        'cntPopUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlAdvancedInput)
        Me.Controls.Add(Me.pnlName)
        Me.Controls.Add(Me.pnlTurns)
        Me.Controls.Add(Me.pnlProfile)
        Me.Controls.Add(Me.pnlDEDData)
        Me.Controls.Add(Me.pnlSelections)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "cntPopUp"
        Me.Size = New System.Drawing.Size(1016, 688)
        Me.pnlDEDData.ResumeLayout(False)
        Me.pnlDEDData.PerformLayout()
        Me.pnlDEDpup.ResumeLayout(False)
        Me.pnlDEDpup.PerformLayout()
        Me.pnlDEDOA1.ResumeLayout(False)
        Me.pnlDEDOA1.PerformLayout()
        Me.pnlDEDOA2.ResumeLayout(False)
        Me.pnlDEDOA2.PerformLayout()
        Me.pnlDEDvip.ResumeLayout(False)
        Me.pnlDEDvip.PerformLayout()
        CType(Me.numWaypoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSelections.ResumeLayout(False)
        Me.pnlSelections.PerformLayout()
        Me.grpCoordinates.ResumeLayout(False)
        Me.grpCoordinates.PerformLayout()
        Me.pnlAdvancedInput.ResumeLayout(False)
        Me.pnlAdvancedInput.PerformLayout()
        CType(Me.trbTurn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbVrpToPup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbTrackingTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbDiveAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbIngressHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbReleaseHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProfile.ResumeLayout(False)
        Me.pnlProfile.PerformLayout()
        CType(Me.trbZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabelcover.ResumeLayout(False)
        Me.pnlLabelcover.PerformLayout()
        CType(Me.picSatView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlName.ResumeLayout(False)
        Me.pnlName.PerformLayout()
        Me.pnlTurns.ResumeLayout(False)
        Me.pnlTurns.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
