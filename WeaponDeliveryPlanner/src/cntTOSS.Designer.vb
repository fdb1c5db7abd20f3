Partial Class cntTOSS
    Inherits System.Windows.Forms.UserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntTOSS))
        Me.pnlBlocked_1 = New System.Windows.Forms.Panel()
        Me.pnlName = New System.Windows.Forms.Panel()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblProfileSelect = New System.Windows.Forms.Label()
        Me.lblDEDDataSelec = New System.Windows.Forms.Label()
        Me.lblShowSelections = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.pnlSelections_Up = New System.Windows.Forms.Panel()
        Me.pnlSelections_Middle = New System.Windows.Forms.Panel()
        Me.pnlSelections_Down = New System.Windows.Forms.Panel()
        Me.lblReference = New System.Windows.Forms.Label()
        Me.lblRefDown = New System.Windows.Forms.Label()
        Me.lblRefUp = New System.Windows.Forms.Label()
        Me.lblIP_elv = New System.Windows.Forms.Label()
        Me.pnlRefUp = New System.Windows.Forms.Panel()
        Me.pnlRefDown = New System.Windows.Forms.Panel()
        Me.grpCoordinates = New System.Windows.Forms.GroupBox()
        Me.lblTGT_elv = New System.Windows.Forms.Label()
        Me.lblTGT_E = New System.Windows.Forms.Label()
        Me.lblTGT_N = New System.Windows.Forms.Label()
        Me.lblTGT_EW = New System.Windows.Forms.Label()
        Me.lblTGT_NS = New System.Windows.Forms.Label()
        Me.btnTE = New System.Windows.Forms.Button()
        Me.btnCamp = New System.Windows.Forms.Button()
        Me.lblIPelv = New System.Windows.Forms.Label()
        Me.lblTGTelv = New System.Windows.Forms.Label()
        Me.lblIPelv2 = New System.Windows.Forms.Label()
        Me.lblTGTelv2 = New System.Windows.Forms.Label()
        Me.lblIP_EW = New System.Windows.Forms.Label()
        Me.lblIP_NS = New System.Windows.Forms.Label()
        Me.numWaypoint = New System.Windows.Forms.NumericUpDown()
        Me.lblTGTwp = New System.Windows.Forms.Label()
        Me.lblIPCoordinate = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.lblIP_N = New System.Windows.Forms.Label()
        Me.lblIP_E = New System.Windows.Forms.Label()
        Me.lblDeliveryMode2 = New System.Windows.Forms.Label()
        Me.lblDeliveryMode = New System.Windows.Forms.Label()
        Me.lblSelections = New System.Windows.Forms.Label()
        Me.lblDelivery = New System.Windows.Forms.Label()
        Me.lblMAT = New System.Windows.Forms.Label()
        Me.lblLAT = New System.Windows.Forms.Label()
        Me.pnlDelivery_Up = New System.Windows.Forms.Panel()
        Me.pnlDelivery_Down = New System.Windows.Forms.Panel()
        Me.pnlSelections = New System.Windows.Forms.Panel()
        Me.lblVIPrng = New System.Windows.Forms.Label()
        Me.lblVIPbrg = New System.Windows.Forms.Label()
        Me.lblDEDvip_52 = New System.Windows.Forms.Label()
        Me.lblDEDvip_51 = New System.Windows.Forms.Label()
        Me.lblDEDvip_5 = New System.Windows.Forms.Label()
        Me.lblVIPwp = New System.Windows.Forms.Label()
        Me.lblVIPelv = New System.Windows.Forms.Label()
        Me.pnlProfile = New System.Windows.Forms.Panel()
        Me.lblZoomText = New System.Windows.Forms.Label()
        Me.trbZoom = New System.Windows.Forms.TrackBar()
        Me.lblZoom = New System.Windows.Forms.Label()
        Me.btnPPTnr = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblOA2 = New System.Windows.Forms.Label()
        Me.lblPUP = New System.Windows.Forms.Label()
        Me.lblVRP = New System.Windows.Forms.Label()
        Me.lblOA1 = New System.Windows.Forms.Label()
        Me.btnSaveMap = New System.Windows.Forms.Button()
        Me.picSatView = New System.Windows.Forms.PictureBox()
        Me.pnlBlocked_2 = New System.Windows.Forms.Panel()
        Me.pnlRef_Up = New System.Windows.Forms.Panel()
        Me.lblRefVIP = New System.Windows.Forms.Label()
        Me.lblRefVRP = New System.Windows.Forms.Label()
        Me.lblRef = New System.Windows.Forms.Label()
        Me.pnlRef_Down = New System.Windows.Forms.Panel()
        Me.lblProfName = New System.Windows.Forms.Label()
        Me.picProfile = New System.Windows.Forms.PictureBox()
        Me.lblDeg5 = New System.Windows.Forms.Label()
        Me.lblDeg4 = New System.Windows.Forms.Label()
        Me.lblDeg3 = New System.Windows.Forms.Label()
        Me.lblHeadingsData = New System.Windows.Forms.Label()
        Me.lblApproachHedVal = New System.Windows.Forms.Label()
        Me.lblAttackHed = New System.Windows.Forms.Label()
        Me.lblFeet2 = New System.Windows.Forms.Label()
        Me.pnlAdvanced = New System.Windows.Forms.Panel()
        Me.lbl30 = New System.Windows.Forms.Label()
        Me.lbl60 = New System.Windows.Forms.Label()
        Me.lbl90 = New System.Windows.Forms.Label()
        Me.lbl0 = New System.Windows.Forms.Label()
        Me.lblE = New System.Windows.Forms.Label()
        Me.lblS = New System.Windows.Forms.Label()
        Me.lblW = New System.Windows.Forms.Label()
        Me.lblN360 = New System.Windows.Forms.Label()
        Me.lblN = New System.Windows.Forms.Label()
        Me.lblAttackHdgVal = New System.Windows.Forms.Label()
        Me.trbHeading = New System.Windows.Forms.TrackBar()
        Me.lblAngleOff = New System.Windows.Forms.Label()
        Me.trbAngleOff = New System.Windows.Forms.TrackBar()
        Me.lblOa2ToPupVal = New System.Windows.Forms.Label()
        Me.trbOa2ToPup = New System.Windows.Forms.TrackBar()
        Me.lblTurnVal = New System.Windows.Forms.Label()
        Me.trbTurn = New System.Windows.Forms.TrackBar()
        Me.lblIngrCasVal = New System.Windows.Forms.Label()
        Me.trbIngrSpd = New System.Windows.Forms.TrackBar()
        Me.lblRelAngleVal = New System.Windows.Forms.Label()
        Me.trbReleaseAngle = New System.Windows.Forms.TrackBar()
        Me.lblReleaseHeightVal = New System.Windows.Forms.Label()
        Me.trbReleaseHeight = New System.Windows.Forms.TrackBar()
        Me.lblGVal = New System.Windows.Forms.Label()
        Me.trbG = New System.Windows.Forms.TrackBar()
        Me.lblIngrHeightVal = New System.Windows.Forms.Label()
        Me.trbIngrHeight = New System.Windows.Forms.TrackBar()
        Me.lblRelCasVal = New System.Windows.Forms.Label()
        Me.trbReleaseSpd = New System.Windows.Forms.TrackBar()
        Me.lblApproachHed = New System.Windows.Forms.Label()
        Me.lblAngleOffInput = New System.Windows.Forms.Label()
        Me.lblKts2 = New System.Windows.Forms.Label()
        Me.lblDeg2 = New System.Windows.Forms.Label()
        Me.lblReleaseData = New System.Windows.Forms.Label()
        Me.lblReleaseHeight = New System.Windows.Forms.Label()
        Me.lblSpeed = New System.Windows.Forms.Label()
        Me.lblReleaseAngle = New System.Windows.Forms.Label()
        Me.lblNm1 = New System.Windows.Forms.Label()
        Me.lblG = New System.Windows.Forms.Label()
        Me.lblFeet1 = New System.Windows.Forms.Label()
        Me.lblKTS1 = New System.Windows.Forms.Label()
        Me.lblIngressData = New System.Windows.Forms.Label()
        Me.lblIngressHeight = New System.Windows.Forms.Label()
        Me.lblOA2toPUP = New System.Windows.Forms.Label()
        Me.lblIngressSpeed = New System.Windows.Forms.Label()
        Me.lblTurnToTarget = New System.Windows.Forms.Label()
        Me.lblPullingGs = New System.Windows.Forms.Label()
        Me.lblOA1wp = New System.Windows.Forms.Label()
        Me.lblOA1elv = New System.Windows.Forms.Label()
        Me.lblOA1brg = New System.Windows.Forms.Label()
        Me.lblOA1rng = New System.Windows.Forms.Label()
        Me.lblDEDOA1_52 = New System.Windows.Forms.Label()
        Me.lblDEDOA1_51 = New System.Windows.Forms.Label()
        Me.lblDEDvip_1 = New System.Windows.Forms.Label()
        Me.lblDEDRef = New System.Windows.Forms.Label()
        Me.lblDEDOA1_5 = New System.Windows.Forms.Label()
        Me.pnlBlocked_3 = New System.Windows.Forms.Panel()
        Me.lblDED_Ref_VIP = New System.Windows.Forms.Label()
        Me.pnlDED_Ref_Down = New System.Windows.Forms.Panel()
        Me.lblDEDOA1_1 = New System.Windows.Forms.Label()
        Me.lblDEDOA1_4 = New System.Windows.Forms.Label()
        Me.lblDEDOA1_3 = New System.Windows.Forms.Label()
        Me.lblDED_Ref_VRP = New System.Windows.Forms.Label()
        Me.lblDEDData = New System.Windows.Forms.Label()
        Me.lblTargetHUDval = New System.Windows.Forms.Label()
        Me.lblTargetHUD = New System.Windows.Forms.Label()
        Me.pnlExtraInfo = New System.Windows.Forms.Panel()
        Me.lblBombrangeNmInfo = New System.Windows.Forms.Label()
        Me.lblBombrangeNmVal = New System.Windows.Forms.Label()
        Me.btnSaveDTC = New System.Windows.Forms.Button()
        Me.lblFeet4 = New System.Windows.Forms.Label()
        Me.lblFeet3 = New System.Windows.Forms.Label()
        Me.lblKts3 = New System.Windows.Forms.Label()
        Me.lblExtraInfo = New System.Windows.Forms.Label()
        Me.lblTASval = New System.Windows.Forms.Label()
        Me.lblTAS = New System.Windows.Forms.Label()
        Me.lblBombrangeVal = New System.Windows.Forms.Label()
        Me.lblMAPVal = New System.Windows.Forms.Label()
        Me.lblMAP = New System.Windows.Forms.Label()
        Me.lblBombRange = New System.Windows.Forms.Label()
        Me.pnlDED_Ref_Up = New System.Windows.Forms.Panel()
        Me.pnlDEDvipoa1 = New System.Windows.Forms.Panel()
        Me.pnlDEDData = New System.Windows.Forms.Panel()
        Me.lblPUPnmName = New System.Windows.Forms.Label()
        Me.lblPUPnm = New System.Windows.Forms.Label()
        Me.lblVIPnmName = New System.Windows.Forms.Label()
        Me.lblVIPnm = New System.Windows.Forms.Label()
        Me.lblOA2nmName = New System.Windows.Forms.Label()
        Me.lblOA1nmName = New System.Windows.Forms.Label()
        Me.lblOA1nm = New System.Windows.Forms.Label()
        Me.lblOA2nm = New System.Windows.Forms.Label()
        Me.pnlDEDvip = New System.Windows.Forms.Panel()
        Me.lblDEDvip_4 = New System.Windows.Forms.Label()
        Me.lblDEDvip_3 = New System.Windows.Forms.Label()
        Me.lblDEDvip_2 = New System.Windows.Forms.Label()
        Me.pnlDEDvippup = New System.Windows.Forms.Panel()
        Me.lblPUPwp = New System.Windows.Forms.Label()
        Me.lblDEDpup_2 = New System.Windows.Forms.Label()
        Me.lblPUPelv = New System.Windows.Forms.Label()
        Me.lblPUPrng = New System.Windows.Forms.Label()
        Me.lblPUPbrg = New System.Windows.Forms.Label()
        Me.lblDEDpup_52 = New System.Windows.Forms.Label()
        Me.lblDEDpup_51 = New System.Windows.Forms.Label()
        Me.lblDEDpup_5 = New System.Windows.Forms.Label()
        Me.lblDEDpup_3 = New System.Windows.Forms.Label()
        Me.lblDEDpup_4 = New System.Windows.Forms.Label()
        Me.lblDEDpup_1 = New System.Windows.Forms.Label()
        Me.pnlDEDvipoa2 = New System.Windows.Forms.Panel()
        Me.lblOA2wp = New System.Windows.Forms.Label()
        Me.lblOA2elv = New System.Windows.Forms.Label()
        Me.lblOA2brg = New System.Windows.Forms.Label()
        Me.lblOA2rng = New System.Windows.Forms.Label()
        Me.lblDEDOA2_52 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_51 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_5 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_4 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_3 = New System.Windows.Forms.Label()
        Me.lblDEDOA2_1 = New System.Windows.Forms.Label()
        Me.pnlName.SuspendLayout()
        Me.grpCoordinates.SuspendLayout()
        CType(Me.numWaypoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSelections.SuspendLayout()
        Me.pnlProfile.SuspendLayout()
        CType(Me.trbZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picSatView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAdvanced.SuspendLayout()
        CType(Me.trbHeading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbAngleOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbOa2ToPup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbTurn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbIngrSpd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbReleaseAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbReleaseHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbIngrHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbReleaseSpd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExtraInfo.SuspendLayout()
        Me.pnlDEDvipoa1.SuspendLayout()
        Me.pnlDEDData.SuspendLayout()
        Me.pnlDEDvip.SuspendLayout()
        Me.pnlDEDvippup.SuspendLayout()
        Me.pnlDEDvipoa2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBlocked_1
        '
        Me.pnlBlocked_1.BackgroundImage = CType(resources.GetObject("pnlBlocked_1.BackgroundImage"), System.Drawing.Image)
        Me.pnlBlocked_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBlocked_1.Location = New System.Drawing.Point(153, 162)
        Me.pnlBlocked_1.Name = "pnlBlocked_1"
        Me.pnlBlocked_1.Size = New System.Drawing.Size(46, 18)
        Me.pnlBlocked_1.TabIndex = 175
        '
        'pnlName
        '
        Me.pnlName.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlName.Controls.Add(Me.lblMode)
        Me.pnlName.Controls.Add(Me.lblProfileSelect)
        Me.pnlName.Controls.Add(Me.lblDEDDataSelec)
        Me.pnlName.Controls.Add(Me.lblShowSelections)
        Me.pnlName.Controls.Add(Me.lblName)
        Me.pnlName.Controls.Add(Me.pnlSelections_Up)
        Me.pnlName.Controls.Add(Me.pnlSelections_Middle)
        Me.pnlName.Controls.Add(Me.pnlSelections_Down)
        Me.pnlName.ForeColor = System.Drawing.Color.White
        Me.pnlName.Location = New System.Drawing.Point(13, 13)
        Me.pnlName.Name = "pnlName"
        Me.pnlName.Size = New System.Drawing.Size(507, 70)
        Me.pnlName.TabIndex = 75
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
        'lblProfileSelect
        '
        Me.lblProfileSelect.AutoSize = True
        Me.lblProfileSelect.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileSelect.Location = New System.Drawing.Point(364, 27)
        Me.lblProfileSelect.Name = "lblProfileSelect"
        Me.lblProfileSelect.Size = New System.Drawing.Size(43, 14)
        Me.lblProfileSelect.TabIndex = 42
        Me.lblProfileSelect.Text = "Profile"
        '
        'lblDEDDataSelec
        '
        Me.lblDEDDataSelec.AutoSize = True
        Me.lblDEDDataSelec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDDataSelec.Location = New System.Drawing.Point(364, 45)
        Me.lblDEDDataSelec.Name = "lblDEDDataSelec"
        Me.lblDEDDataSelec.Size = New System.Drawing.Size(53, 14)
        Me.lblDEDDataSelec.TabIndex = 41
        Me.lblDEDDataSelec.Text = "DED Data"
        '
        'lblShowSelections
        '
        Me.lblShowSelections.AutoSize = True
        Me.lblShowSelections.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowSelections.Location = New System.Drawing.Point(364, 9)
        Me.lblShowSelections.Name = "lblShowSelections"
        Me.lblShowSelections.Size = New System.Drawing.Size(65, 14)
        Me.lblShowSelections.TabIndex = 40
        Me.lblShowSelections.Text = "Selections"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Arial", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(52, 18)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(88, 32)
        Me.lblName.TabIndex = 37
        Me.lblName.Text = "TOSS"
        '
        'pnlSelections_Up
        '
        Me.pnlSelections_Up.BackgroundImage = CType(resources.GetObject("pnlSelections_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlSelections_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSelections_Up.Location = New System.Drawing.Point(299, 5)
        Me.pnlSelections_Up.Name = "pnlSelections_Up"
        Me.pnlSelections_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlSelections_Up.TabIndex = 38
        '
        'pnlSelections_Middle
        '
        Me.pnlSelections_Middle.BackgroundImage = CType(resources.GetObject("pnlSelections_Middle.BackgroundImage"), System.Drawing.Image)
        Me.pnlSelections_Middle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSelections_Middle.Location = New System.Drawing.Point(299, 5)
        Me.pnlSelections_Middle.Name = "pnlSelections_Middle"
        Me.pnlSelections_Middle.Size = New System.Drawing.Size(62, 57)
        Me.pnlSelections_Middle.TabIndex = 39
        '
        'pnlSelections_Down
        '
        Me.pnlSelections_Down.BackgroundImage = CType(resources.GetObject("pnlSelections_Down.BackgroundImage"), System.Drawing.Image)
        Me.pnlSelections_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSelections_Down.Location = New System.Drawing.Point(299, 5)
        Me.pnlSelections_Down.Name = "pnlSelections_Down"
        Me.pnlSelections_Down.Size = New System.Drawing.Size(62, 57)
        Me.pnlSelections_Down.TabIndex = 39
        '
        'lblReference
        '
        Me.lblReference.AutoSize = True
        Me.lblReference.BackColor = System.Drawing.Color.Transparent
        Me.lblReference.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReference.Location = New System.Drawing.Point(107, 142)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(64, 14)
        Me.lblReference.TabIndex = 174
        Me.lblReference.Text = "Reference"
        '
        'lblRefDown
        '
        Me.lblRefDown.AutoSize = True
        Me.lblRefDown.BackColor = System.Drawing.Color.Transparent
        Me.lblRefDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefDown.Location = New System.Drawing.Point(168, 198)
        Me.lblRefDown.Name = "lblRefDown"
        Me.lblRefDown.Size = New System.Drawing.Size(29, 14)
        Me.lblRefDown.TabIndex = 173
        Me.lblRefDown.Text = "VRP"
        '
        'lblRefUp
        '
        Me.lblRefUp.AutoSize = True
        Me.lblRefUp.BackColor = System.Drawing.Color.Transparent
        Me.lblRefUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefUp.Location = New System.Drawing.Point(168, 162)
        Me.lblRefUp.Name = "lblRefUp"
        Me.lblRefUp.Size = New System.Drawing.Size(25, 14)
        Me.lblRefUp.TabIndex = 172
        Me.lblRefUp.Text = "VIP"
        '
        'lblIP_elv
        '
        Me.lblIP_elv.Location = New System.Drawing.Point(147, 206)
        Me.lblIP_elv.Name = "lblIP_elv"
        Me.lblIP_elv.Size = New System.Drawing.Size(40, 20)
        Me.lblIP_elv.TabIndex = 194
        Me.lblIP_elv.Text = "0000"
        Me.lblIP_elv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlRefUp
        '
        Me.pnlRefUp.BackColor = System.Drawing.Color.Transparent
        Me.pnlRefUp.BackgroundImage = CType(resources.GetObject("pnlRefUp.BackgroundImage"), System.Drawing.Image)
        Me.pnlRefUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRefUp.Location = New System.Drawing.Point(104, 158)
        Me.pnlRefUp.Name = "pnlRefUp"
        Me.pnlRefUp.Size = New System.Drawing.Size(62, 57)
        Me.pnlRefUp.TabIndex = 170
        '
        'pnlRefDown
        '
        Me.pnlRefDown.BackColor = System.Drawing.Color.Transparent
        Me.pnlRefDown.BackgroundImage = CType(resources.GetObject("pnlRefDown.BackgroundImage"), System.Drawing.Image)
        Me.pnlRefDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRefDown.Location = New System.Drawing.Point(104, 158)
        Me.pnlRefDown.Name = "pnlRefDown"
        Me.pnlRefDown.Size = New System.Drawing.Size(62, 57)
        Me.pnlRefDown.TabIndex = 171
        '
        'grpCoordinates
        '
        Me.grpCoordinates.Controls.Add(Me.lblIP_elv)
        Me.grpCoordinates.Controls.Add(Me.lblTGT_elv)
        Me.grpCoordinates.Controls.Add(Me.lblTGT_E)
        Me.grpCoordinates.Controls.Add(Me.lblTGT_N)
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
        Me.grpCoordinates.Controls.Add(Me.lblTGTwp)
        Me.grpCoordinates.Controls.Add(Me.lblIPCoordinate)
        Me.grpCoordinates.Controls.Add(Me.lblTarget)
        Me.grpCoordinates.Controls.Add(Me.lblIP_N)
        Me.grpCoordinates.Controls.Add(Me.lblIP_E)
        Me.grpCoordinates.ForeColor = System.Drawing.Color.White
        Me.grpCoordinates.Location = New System.Drawing.Point(84, 246)
        Me.grpCoordinates.Name = "grpCoordinates"
        Me.grpCoordinates.Size = New System.Drawing.Size(264, 247)
        Me.grpCoordinates.TabIndex = 169
        Me.grpCoordinates.TabStop = False
        Me.grpCoordinates.Text = "Coordinates"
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
        'lblTGT_E
        '
        Me.lblTGT_E.Location = New System.Drawing.Point(51, 144)
        Me.lblTGT_E.Name = "lblTGT_E"
        Me.lblTGT_E.Size = New System.Drawing.Size(64, 20)
        Me.lblTGT_E.TabIndex = 192
        Me.lblTGT_E.Text = "000,00.000"
        Me.lblTGT_E.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.lblIPelv.Location = New System.Drawing.Point(127, 209)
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
        Me.lblIPelv2.Location = New System.Drawing.Point(187, 209)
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
        Me.lblIP_EW.Location = New System.Drawing.Point(38, 220)
        Me.lblIP_EW.Name = "lblIP_EW"
        Me.lblIP_EW.Size = New System.Drawing.Size(13, 14)
        Me.lblIP_EW.TabIndex = 180
        Me.lblIP_EW.Text = "E"
        Me.lblIP_EW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP_NS
        '
        Me.lblIP_NS.AutoSize = True
        Me.lblIP_NS.Location = New System.Drawing.Point(38, 198)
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
        'lblTGTwp
        '
        Me.lblTGTwp.AutoSize = True
        Me.lblTGTwp.Location = New System.Drawing.Point(86, 77)
        Me.lblTGTwp.Name = "lblTGTwp"
        Me.lblTGTwp.Size = New System.Drawing.Size(57, 14)
        Me.lblTGTwp.TabIndex = 163
        Me.lblTGTwp.Text = "TGT STPT:"
        '
        'lblIPCoordinate
        '
        Me.lblIPCoordinate.AutoSize = True
        Me.lblIPCoordinate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPCoordinate.Location = New System.Drawing.Point(47, 179)
        Me.lblIPCoordinate.Name = "lblIPCoordinate"
        Me.lblIPCoordinate.Size = New System.Drawing.Size(95, 16)
        Me.lblIPCoordinate.TabIndex = 162
        Me.lblIPCoordinate.Text = "IP Coordinate"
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
        'lblIP_N
        '
        Me.lblIP_N.Location = New System.Drawing.Point(50, 195)
        Me.lblIP_N.Name = "lblIP_N"
        Me.lblIP_N.Size = New System.Drawing.Size(64, 20)
        Me.lblIP_N.TabIndex = 126
        Me.lblIP_N.Text = "00,00.000"
        Me.lblIP_N.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP_E
        '
        Me.lblIP_E.Location = New System.Drawing.Point(50, 217)
        Me.lblIP_E.Name = "lblIP_E"
        Me.lblIP_E.Size = New System.Drawing.Size(64, 20)
        Me.lblIP_E.TabIndex = 126
        Me.lblIP_E.Text = "000,00.000"
        Me.lblIP_E.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeliveryMode2
        '
        Me.lblDeliveryMode2.AutoSize = True
        Me.lblDeliveryMode2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeliveryMode2.Location = New System.Drawing.Point(131, 543)
        Me.lblDeliveryMode2.Name = "lblDeliveryMode2"
        Me.lblDeliveryMode2.Size = New System.Drawing.Size(169, 14)
        Me.lblDeliveryMode2.TabIndex = 69
        Me.lblDeliveryMode2.Text = "MAT: Use DTOS as Delivery Mode"
        '
        'lblDeliveryMode
        '
        Me.lblDeliveryMode.AutoSize = True
        Me.lblDeliveryMode.Location = New System.Drawing.Point(131, 527)
        Me.lblDeliveryMode.Name = "lblDeliveryMode"
        Me.lblDeliveryMode.Size = New System.Drawing.Size(166, 14)
        Me.lblDeliveryMode.TabIndex = 68
        Me.lblDeliveryMode.Text = "LAT: Use CCRP as Delivery Mode"
        '
        'lblSelections
        '
        Me.lblSelections.AutoSize = True
        Me.lblSelections.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelections.Location = New System.Drawing.Point(152, 12)
        Me.lblSelections.Name = "lblSelections"
        Me.lblSelections.Size = New System.Drawing.Size(125, 18)
        Me.lblSelections.TabIndex = 56
        Me.lblSelections.Text = "Selections Panel"
        Me.lblSelections.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDelivery
        '
        Me.lblDelivery.AutoSize = True
        Me.lblDelivery.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelivery.Location = New System.Drawing.Point(107, 51)
        Me.lblDelivery.Name = "lblDelivery"
        Me.lblDelivery.Size = New System.Drawing.Size(51, 14)
        Me.lblDelivery.TabIndex = 54
        Me.lblDelivery.Text = "Delivery"
        '
        'lblMAT
        '
        Me.lblMAT.AutoSize = True
        Me.lblMAT.Enabled = False
        Me.lblMAT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAT.Location = New System.Drawing.Point(168, 107)
        Me.lblMAT.Name = "lblMAT"
        Me.lblMAT.Size = New System.Drawing.Size(137, 14)
        Me.lblMAT.TabIndex = 51
        Me.lblMAT.Text = "MAT (Medium Alt TOSS)"
        '
        'lblLAT
        '
        Me.lblLAT.AutoSize = True
        Me.lblLAT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLAT.Location = New System.Drawing.Point(168, 70)
        Me.lblLAT.Name = "lblLAT"
        Me.lblLAT.Size = New System.Drawing.Size(113, 14)
        Me.lblLAT.TabIndex = 50
        Me.lblLAT.Text = "LAT (Low Alt TOSS)"
        '
        'pnlDelivery_Up
        '
        Me.pnlDelivery_Up.BackgroundImage = CType(resources.GetObject("pnlDelivery_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlDelivery_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlDelivery_Up.Location = New System.Drawing.Point(104, 67)
        Me.pnlDelivery_Up.Name = "pnlDelivery_Up"
        Me.pnlDelivery_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlDelivery_Up.TabIndex = 10
        '
        'pnlDelivery_Down
        '
        Me.pnlDelivery_Down.BackgroundImage = CType(resources.GetObject("pnlDelivery_Down.BackgroundImage"), System.Drawing.Image)
        Me.pnlDelivery_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlDelivery_Down.Location = New System.Drawing.Point(104, 67)
        Me.pnlDelivery_Down.Name = "pnlDelivery_Down"
        Me.pnlDelivery_Down.Size = New System.Drawing.Size(62, 57)
        Me.pnlDelivery_Down.TabIndex = 11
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
        Me.pnlSelections.Controls.Add(Me.pnlRefUp)
        Me.pnlSelections.Controls.Add(Me.pnlRefDown)
        Me.pnlSelections.Controls.Add(Me.grpCoordinates)
        Me.pnlSelections.Controls.Add(Me.lblDeliveryMode2)
        Me.pnlSelections.Controls.Add(Me.lblDeliveryMode)
        Me.pnlSelections.Controls.Add(Me.lblSelections)
        Me.pnlSelections.Controls.Add(Me.lblDelivery)
        Me.pnlSelections.Controls.Add(Me.lblMAT)
        Me.pnlSelections.Controls.Add(Me.lblLAT)
        Me.pnlSelections.Controls.Add(Me.pnlDelivery_Up)
        Me.pnlSelections.Controls.Add(Me.pnlDelivery_Down)
        Me.pnlSelections.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSelections.ForeColor = System.Drawing.Color.White
        Me.pnlSelections.Location = New System.Drawing.Point(526, 15)
        Me.pnlSelections.Name = "pnlSelections"
        Me.pnlSelections.Size = New System.Drawing.Size(475, 670)
        Me.pnlSelections.TabIndex = 72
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
        'pnlProfile
        '
        Me.pnlProfile.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlProfile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlProfile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlProfile.Controls.Add(Me.lblZoomText)
        Me.pnlProfile.Controls.Add(Me.trbZoom)
        Me.pnlProfile.Controls.Add(Me.lblZoom)
        Me.pnlProfile.Controls.Add(Me.btnPPTnr)
        Me.pnlProfile.Controls.Add(Me.Panel1)
        Me.pnlProfile.Controls.Add(Me.btnSaveMap)
        Me.pnlProfile.Controls.Add(Me.picSatView)
        Me.pnlProfile.Controls.Add(Me.pnlBlocked_2)
        Me.pnlProfile.Controls.Add(Me.pnlRef_Up)
        Me.pnlProfile.Controls.Add(Me.lblRefVIP)
        Me.pnlProfile.Controls.Add(Me.lblRefVRP)
        Me.pnlProfile.Controls.Add(Me.lblRef)
        Me.pnlProfile.Controls.Add(Me.pnlRef_Down)
        Me.pnlProfile.Controls.Add(Me.lblProfName)
        Me.pnlProfile.Controls.Add(Me.picProfile)
        Me.pnlProfile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlProfile.ForeColor = System.Drawing.Color.White
        Me.pnlProfile.Location = New System.Drawing.Point(526, 13)
        Me.pnlProfile.Name = "pnlProfile"
        Me.pnlProfile.Size = New System.Drawing.Size(475, 670)
        Me.pnlProfile.TabIndex = 76
        '
        'lblZoomText
        '
        Me.lblZoomText.Location = New System.Drawing.Point(20, 643)
        Me.lblZoomText.Name = "lblZoomText"
        Me.lblZoomText.Size = New System.Drawing.Size(36, 14)
        Me.lblZoomText.TabIndex = 170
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
        Me.trbZoom.TabIndex = 169
        Me.trbZoom.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbZoom.Value = 5
        '
        'lblZoom
        '
        Me.lblZoom.Location = New System.Drawing.Point(420, 643)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(36, 14)
        Me.lblZoom.TabIndex = 168
        Me.lblZoom.Text = "100%"
        '
        'btnPPTnr
        '
        Me.btnPPTnr.ForeColor = System.Drawing.Color.Black
        Me.btnPPTnr.Location = New System.Drawing.Point(16, 137)
        Me.btnPPTnr.Name = "btnPPTnr"
        Me.btnPPTnr.Size = New System.Drawing.Size(90, 23)
        Me.btnPPTnr.TabIndex = 148
        Me.btnPPTnr.Text = "Show PPT Nr"
        Me.btnPPTnr.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.lblOA2)
        Me.Panel1.Controls.Add(Me.lblPUP)
        Me.Panel1.Controls.Add(Me.lblVRP)
        Me.Panel1.Controls.Add(Me.lblOA1)
        Me.Panel1.Location = New System.Drawing.Point(16, 199)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(61, 33)
        Me.Panel1.TabIndex = 146
        '
        'lblOA2
        '
        Me.lblOA2.AutoSize = True
        Me.lblOA2.BackColor = System.Drawing.Color.Black
        Me.lblOA2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2.ForeColor = System.Drawing.Color.Lime
        Me.lblOA2.Location = New System.Drawing.Point(31, 3)
        Me.lblOA2.Name = "lblOA2"
        Me.lblOA2.Size = New System.Drawing.Size(29, 14)
        Me.lblOA2.TabIndex = 3
        Me.lblOA2.Text = "OA2"
        '
        'lblPUP
        '
        Me.lblPUP.AutoSize = True
        Me.lblPUP.BackColor = System.Drawing.Color.Black
        Me.lblPUP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPUP.ForeColor = System.Drawing.Color.Magenta
        Me.lblPUP.Location = New System.Drawing.Point(31, 17)
        Me.lblPUP.Name = "lblPUP"
        Me.lblPUP.Size = New System.Drawing.Size(26, 14)
        Me.lblPUP.TabIndex = 2
        Me.lblPUP.Text = "PUP"
        '
        'lblVRP
        '
        Me.lblVRP.AutoSize = True
        Me.lblVRP.BackColor = System.Drawing.Color.Black
        Me.lblVRP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVRP.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lblVRP.Location = New System.Drawing.Point(3, 3)
        Me.lblVRP.Name = "lblVRP"
        Me.lblVRP.Size = New System.Drawing.Size(28, 14)
        Me.lblVRP.TabIndex = 4
        Me.lblVRP.Text = "VRP"
        '
        'lblOA1
        '
        Me.lblOA1.AutoSize = True
        Me.lblOA1.BackColor = System.Drawing.Color.Black
        Me.lblOA1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA1.ForeColor = System.Drawing.Color.Lime
        Me.lblOA1.Location = New System.Drawing.Point(2, 17)
        Me.lblOA1.Name = "lblOA1"
        Me.lblOA1.Size = New System.Drawing.Size(29, 14)
        Me.lblOA1.TabIndex = 5
        Me.lblOA1.Text = "OA1"
        '
        'btnSaveMap
        '
        Me.btnSaveMap.ForeColor = System.Drawing.Color.Black
        Me.btnSaveMap.Location = New System.Drawing.Point(16, 164)
        Me.btnSaveMap.Name = "btnSaveMap"
        Me.btnSaveMap.Size = New System.Drawing.Size(90, 23)
        Me.btnSaveMap.TabIndex = 145
        Me.btnSaveMap.Text = "Save Map"
        Me.btnSaveMap.UseVisualStyleBackColor = True
        '
        'picSatView
        '
        Me.picSatView.BackColor = System.Drawing.Color.Black
        Me.picSatView.Location = New System.Drawing.Point(16, 199)
        Me.picSatView.Name = "picSatView"
        Me.picSatView.Size = New System.Drawing.Size(435, 435)
        Me.picSatView.TabIndex = 144
        Me.picSatView.TabStop = False
        '
        'pnlBlocked_2
        '
        Me.pnlBlocked_2.BackgroundImage = CType(resources.GetObject("pnlBlocked_2.BackgroundImage"), System.Drawing.Image)
        Me.pnlBlocked_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBlocked_2.Location = New System.Drawing.Point(65, 57)
        Me.pnlBlocked_2.Name = "pnlBlocked_2"
        Me.pnlBlocked_2.Size = New System.Drawing.Size(46, 18)
        Me.pnlBlocked_2.TabIndex = 139
        '
        'pnlRef_Up
        '
        Me.pnlRef_Up.BackColor = System.Drawing.Color.Transparent
        Me.pnlRef_Up.BackgroundImage = CType(resources.GetObject("pnlRef_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlRef_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRef_Up.Location = New System.Drawing.Point(16, 51)
        Me.pnlRef_Up.Name = "pnlRef_Up"
        Me.pnlRef_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlRef_Up.TabIndex = 83
        '
        'lblRefVIP
        '
        Me.lblRefVIP.AutoSize = True
        Me.lblRefVIP.BackColor = System.Drawing.Color.Transparent
        Me.lblRefVIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefVIP.Location = New System.Drawing.Point(80, 54)
        Me.lblRefVIP.Name = "lblRefVIP"
        Me.lblRefVIP.Size = New System.Drawing.Size(25, 14)
        Me.lblRefVIP.TabIndex = 87
        Me.lblRefVIP.Text = "VIP"
        '
        'lblRefVRP
        '
        Me.lblRefVRP.AutoSize = True
        Me.lblRefVRP.BackColor = System.Drawing.Color.Transparent
        Me.lblRefVRP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefVRP.Location = New System.Drawing.Point(80, 91)
        Me.lblRefVRP.Name = "lblRefVRP"
        Me.lblRefVRP.Size = New System.Drawing.Size(29, 14)
        Me.lblRefVRP.TabIndex = 86
        Me.lblRefVRP.Text = "VRP"
        '
        'lblRef
        '
        Me.lblRef.AutoSize = True
        Me.lblRef.BackColor = System.Drawing.Color.Transparent
        Me.lblRef.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRef.Location = New System.Drawing.Point(19, 35)
        Me.lblRef.Name = "lblRef"
        Me.lblRef.Size = New System.Drawing.Size(64, 14)
        Me.lblRef.TabIndex = 85
        Me.lblRef.Text = "Reference"
        '
        'pnlRef_Down
        '
        Me.pnlRef_Down.BackColor = System.Drawing.Color.Transparent
        Me.pnlRef_Down.BackgroundImage = CType(resources.GetObject("pnlRef_Down.BackgroundImage"), System.Drawing.Image)
        Me.pnlRef_Down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRef_Down.Location = New System.Drawing.Point(16, 51)
        Me.pnlRef_Down.Name = "pnlRef_Down"
        Me.pnlRef_Down.Size = New System.Drawing.Size(62, 57)
        Me.pnlRef_Down.TabIndex = 84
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
        'picProfile
        '
        Me.picProfile.BackColor = System.Drawing.Color.White
        Me.picProfile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picProfile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picProfile.ErrorImage = Nothing
        Me.picProfile.InitialImage = Nothing
        Me.picProfile.Location = New System.Drawing.Point(126, 37)
        Me.picProfile.Name = "picProfile"
        Me.picProfile.Size = New System.Drawing.Size(324, 150)
        Me.picProfile.TabIndex = 75
        Me.picProfile.TabStop = False
        '
        'lblDeg5
        '
        Me.lblDeg5.AutoSize = True
        Me.lblDeg5.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg5.Location = New System.Drawing.Point(220, 455)
        Me.lblDeg5.Name = "lblDeg5"
        Me.lblDeg5.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg5.TabIndex = 172
        Me.lblDeg5.Text = "deg"
        '
        'lblDeg4
        '
        Me.lblDeg4.AutoSize = True
        Me.lblDeg4.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg4.Location = New System.Drawing.Point(418, 409)
        Me.lblDeg4.Name = "lblDeg4"
        Me.lblDeg4.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg4.TabIndex = 171
        Me.lblDeg4.Text = "deg"
        '
        'lblDeg3
        '
        Me.lblDeg3.AutoSize = True
        Me.lblDeg3.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg3.Location = New System.Drawing.Point(418, 351)
        Me.lblDeg3.Name = "lblDeg3"
        Me.lblDeg3.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg3.TabIndex = 170
        Me.lblDeg3.Text = "deg"
        '
        'lblHeadingsData
        '
        Me.lblHeadingsData.AutoSize = True
        Me.lblHeadingsData.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadingsData.Location = New System.Drawing.Point(35, 321)
        Me.lblHeadingsData.Name = "lblHeadingsData"
        Me.lblHeadingsData.Size = New System.Drawing.Size(121, 19)
        Me.lblHeadingsData.TabIndex = 169
        Me.lblHeadingsData.Text = "Headings Data"
        Me.lblHeadingsData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApproachHedVal
        '
        Me.lblApproachHedVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApproachHedVal.Location = New System.Drawing.Point(170, 456)
        Me.lblApproachHedVal.Name = "lblApproachHedVal"
        Me.lblApproachHedVal.Size = New System.Drawing.Size(48, 16)
        Me.lblApproachHedVal.TabIndex = 165
        Me.lblApproachHedVal.Text = "120"
        Me.lblApproachHedVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAttackHed
        '
        Me.lblAttackHed.AutoSize = True
        Me.lblAttackHed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttackHed.Location = New System.Drawing.Point(36, 409)
        Me.lblAttackHed.Name = "lblAttackHed"
        Me.lblAttackHed.Size = New System.Drawing.Size(97, 16)
        Me.lblAttackHed.TabIndex = 166
        Me.lblAttackHed.Text = "Attack Heading"
        Me.lblAttackHed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFeet2
        '
        Me.lblFeet2.AutoSize = True
        Me.lblFeet2.BackColor = System.Drawing.Color.Transparent
        Me.lblFeet2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeet2.Location = New System.Drawing.Point(418, 263)
        Me.lblFeet2.Name = "lblFeet2"
        Me.lblFeet2.Size = New System.Drawing.Size(29, 16)
        Me.lblFeet2.TabIndex = 162
        Me.lblFeet2.Text = "feet"
        '
        'pnlAdvanced
        '
        Me.pnlAdvanced.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlAdvanced.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlAdvanced.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlAdvanced.Controls.Add(Me.lbl30)
        Me.pnlAdvanced.Controls.Add(Me.lbl60)
        Me.pnlAdvanced.Controls.Add(Me.lbl90)
        Me.pnlAdvanced.Controls.Add(Me.lbl0)
        Me.pnlAdvanced.Controls.Add(Me.lblE)
        Me.pnlAdvanced.Controls.Add(Me.lblS)
        Me.pnlAdvanced.Controls.Add(Me.lblW)
        Me.pnlAdvanced.Controls.Add(Me.lblN360)
        Me.pnlAdvanced.Controls.Add(Me.lblN)
        Me.pnlAdvanced.Controls.Add(Me.lblAttackHdgVal)
        Me.pnlAdvanced.Controls.Add(Me.trbHeading)
        Me.pnlAdvanced.Controls.Add(Me.lblAngleOff)
        Me.pnlAdvanced.Controls.Add(Me.trbAngleOff)
        Me.pnlAdvanced.Controls.Add(Me.lblOa2ToPupVal)
        Me.pnlAdvanced.Controls.Add(Me.trbOa2ToPup)
        Me.pnlAdvanced.Controls.Add(Me.lblTurnVal)
        Me.pnlAdvanced.Controls.Add(Me.trbTurn)
        Me.pnlAdvanced.Controls.Add(Me.lblIngrCasVal)
        Me.pnlAdvanced.Controls.Add(Me.trbIngrSpd)
        Me.pnlAdvanced.Controls.Add(Me.lblRelAngleVal)
        Me.pnlAdvanced.Controls.Add(Me.trbReleaseAngle)
        Me.pnlAdvanced.Controls.Add(Me.lblReleaseHeightVal)
        Me.pnlAdvanced.Controls.Add(Me.trbReleaseHeight)
        Me.pnlAdvanced.Controls.Add(Me.lblGVal)
        Me.pnlAdvanced.Controls.Add(Me.trbG)
        Me.pnlAdvanced.Controls.Add(Me.lblIngrHeightVal)
        Me.pnlAdvanced.Controls.Add(Me.trbIngrHeight)
        Me.pnlAdvanced.Controls.Add(Me.lblRelCasVal)
        Me.pnlAdvanced.Controls.Add(Me.trbReleaseSpd)
        Me.pnlAdvanced.Controls.Add(Me.lblApproachHed)
        Me.pnlAdvanced.Controls.Add(Me.lblDeg5)
        Me.pnlAdvanced.Controls.Add(Me.lblDeg4)
        Me.pnlAdvanced.Controls.Add(Me.lblDeg3)
        Me.pnlAdvanced.Controls.Add(Me.lblHeadingsData)
        Me.pnlAdvanced.Controls.Add(Me.lblApproachHedVal)
        Me.pnlAdvanced.Controls.Add(Me.lblAngleOffInput)
        Me.pnlAdvanced.Controls.Add(Me.lblAttackHed)
        Me.pnlAdvanced.Controls.Add(Me.lblFeet2)
        Me.pnlAdvanced.Controls.Add(Me.lblKts2)
        Me.pnlAdvanced.Controls.Add(Me.lblDeg2)
        Me.pnlAdvanced.Controls.Add(Me.lblReleaseData)
        Me.pnlAdvanced.Controls.Add(Me.lblReleaseHeight)
        Me.pnlAdvanced.Controls.Add(Me.lblSpeed)
        Me.pnlAdvanced.Controls.Add(Me.lblReleaseAngle)
        Me.pnlAdvanced.Controls.Add(Me.lblNm1)
        Me.pnlAdvanced.Controls.Add(Me.lblG)
        Me.pnlAdvanced.Controls.Add(Me.lblFeet1)
        Me.pnlAdvanced.Controls.Add(Me.lblKTS1)
        Me.pnlAdvanced.Controls.Add(Me.lblIngressData)
        Me.pnlAdvanced.Controls.Add(Me.lblIngressHeight)
        Me.pnlAdvanced.Controls.Add(Me.lblOA2toPUP)
        Me.pnlAdvanced.Controls.Add(Me.lblIngressSpeed)
        Me.pnlAdvanced.Controls.Add(Me.lblTurnToTarget)
        Me.pnlAdvanced.Controls.Add(Me.lblPullingGs)
        Me.pnlAdvanced.ForeColor = System.Drawing.Color.White
        Me.pnlAdvanced.Location = New System.Drawing.Point(13, 89)
        Me.pnlAdvanced.Name = "pnlAdvanced"
        Me.pnlAdvanced.Size = New System.Drawing.Size(507, 488)
        Me.pnlAdvanced.TabIndex = 77
        '
        'lbl30
        '
        Me.lbl30.AutoSize = True
        Me.lbl30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl30.Location = New System.Drawing.Point(210, 377)
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Size = New System.Drawing.Size(22, 16)
        Me.lbl30.TabIndex = 204
        Me.lbl30.Text = "30"
        '
        'lbl60
        '
        Me.lbl60.AutoSize = True
        Me.lbl60.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl60.Location = New System.Drawing.Point(277, 377)
        Me.lbl60.Name = "lbl60"
        Me.lbl60.Size = New System.Drawing.Size(22, 16)
        Me.lbl60.TabIndex = 203
        Me.lbl60.Text = "60"
        '
        'lbl90
        '
        Me.lbl90.AutoSize = True
        Me.lbl90.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl90.Location = New System.Drawing.Point(345, 377)
        Me.lbl90.Name = "lbl90"
        Me.lbl90.Size = New System.Drawing.Size(22, 16)
        Me.lbl90.TabIndex = 202
        Me.lbl90.Text = "90"
        '
        'lbl0
        '
        Me.lbl0.AutoSize = True
        Me.lbl0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl0.Location = New System.Drawing.Point(146, 377)
        Me.lbl0.Name = "lbl0"
        Me.lbl0.Size = New System.Drawing.Size(15, 16)
        Me.lbl0.TabIndex = 201
        Me.lbl0.Text = "0"
        '
        'lblE
        '
        Me.lblE.AutoSize = True
        Me.lblE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE.Location = New System.Drawing.Point(196, 435)
        Me.lblE.Name = "lblE"
        Me.lblE.Size = New System.Drawing.Size(17, 16)
        Me.lblE.TabIndex = 200
        Me.lblE.Text = "E"
        '
        'lblS
        '
        Me.lblS.AutoSize = True
        Me.lblS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblS.Location = New System.Drawing.Point(246, 435)
        Me.lblS.Name = "lblS"
        Me.lblS.Size = New System.Drawing.Size(17, 16)
        Me.lblS.TabIndex = 199
        Me.lblS.Text = "S"
        '
        'lblW
        '
        Me.lblW.AutoSize = True
        Me.lblW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblW.Location = New System.Drawing.Point(295, 435)
        Me.lblW.Name = "lblW"
        Me.lblW.Size = New System.Drawing.Size(21, 16)
        Me.lblW.TabIndex = 198
        Me.lblW.Text = "W"
        '
        'lblN360
        '
        Me.lblN360.AutoSize = True
        Me.lblN360.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN360.Location = New System.Drawing.Point(348, 435)
        Me.lblN360.Name = "lblN360"
        Me.lblN360.Size = New System.Drawing.Size(17, 16)
        Me.lblN360.TabIndex = 197
        Me.lblN360.Text = "N"
        '
        'lblN
        '
        Me.lblN.AutoSize = True
        Me.lblN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblN.Location = New System.Drawing.Point(145, 435)
        Me.lblN.Name = "lblN"
        Me.lblN.Size = New System.Drawing.Size(17, 16)
        Me.lblN.TabIndex = 196
        Me.lblN.Text = "N"
        '
        'lblAttackHdgVal
        '
        Me.lblAttackHdgVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttackHdgVal.Location = New System.Drawing.Point(373, 409)
        Me.lblAttackHdgVal.Name = "lblAttackHdgVal"
        Me.lblAttackHdgVal.Size = New System.Drawing.Size(39, 13)
        Me.lblAttackHdgVal.TabIndex = 195
        Me.lblAttackHdgVal.Text = "5"
        Me.lblAttackHdgVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbHeading
        '
        Me.trbHeading.AutoSize = False
        Me.trbHeading.LargeChange = 1
        Me.trbHeading.Location = New System.Drawing.Point(139, 406)
        Me.trbHeading.Maximum = 360
        Me.trbHeading.Name = "trbHeading"
        Me.trbHeading.Size = New System.Drawing.Size(230, 32)
        Me.trbHeading.TabIndex = 194
        Me.trbHeading.TickFrequency = 90
        Me.trbHeading.Value = 6
        '
        'lblAngleOff
        '
        Me.lblAngleOff.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAngleOff.Location = New System.Drawing.Point(373, 351)
        Me.lblAngleOff.Name = "lblAngleOff"
        Me.lblAngleOff.Size = New System.Drawing.Size(39, 13)
        Me.lblAngleOff.TabIndex = 193
        Me.lblAngleOff.Text = "30"
        Me.lblAngleOff.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbAngleOff
        '
        Me.trbAngleOff.AutoSize = False
        Me.trbAngleOff.LargeChange = 1
        Me.trbAngleOff.Location = New System.Drawing.Point(139, 348)
        Me.trbAngleOff.Maximum = 90
        Me.trbAngleOff.Name = "trbAngleOff"
        Me.trbAngleOff.Size = New System.Drawing.Size(230, 32)
        Me.trbAngleOff.TabIndex = 192
        Me.trbAngleOff.TickFrequency = 30
        Me.trbAngleOff.Value = 10
        '
        'lblOa2ToPupVal
        '
        Me.lblOa2ToPupVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOa2ToPupVal.Location = New System.Drawing.Point(373, 143)
        Me.lblOa2ToPupVal.Name = "lblOa2ToPupVal"
        Me.lblOa2ToPupVal.Size = New System.Drawing.Size(39, 13)
        Me.lblOa2ToPupVal.TabIndex = 191
        Me.lblOa2ToPupVal.Text = "5"
        Me.lblOa2ToPupVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbOa2ToPup
        '
        Me.trbOa2ToPup.AutoSize = False
        Me.trbOa2ToPup.LargeChange = 1
        Me.trbOa2ToPup.Location = New System.Drawing.Point(139, 140)
        Me.trbOa2ToPup.Maximum = 5
        Me.trbOa2ToPup.Minimum = 1
        Me.trbOa2ToPup.Name = "trbOa2ToPup"
        Me.trbOa2ToPup.Size = New System.Drawing.Size(230, 22)
        Me.trbOa2ToPup.TabIndex = 190
        Me.trbOa2ToPup.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbOa2ToPup.Value = 5
        '
        'lblTurnVal
        '
        Me.lblTurnVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurnVal.Location = New System.Drawing.Point(373, 118)
        Me.lblTurnVal.Name = "lblTurnVal"
        Me.lblTurnVal.Size = New System.Drawing.Size(39, 18)
        Me.lblTurnVal.TabIndex = 189
        Me.lblTurnVal.Text = "Right"
        Me.lblTurnVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbTurn
        '
        Me.trbTurn.AutoSize = False
        Me.trbTurn.LargeChange = 1
        Me.trbTurn.Location = New System.Drawing.Point(140, 114)
        Me.trbTurn.Maximum = 1
        Me.trbTurn.Name = "trbTurn"
        Me.trbTurn.Size = New System.Drawing.Size(230, 22)
        Me.trbTurn.TabIndex = 188
        Me.trbTurn.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbTurn.Value = 1
        '
        'lblIngrCasVal
        '
        Me.lblIngrCasVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngrCasVal.Location = New System.Drawing.Point(373, 46)
        Me.lblIngrCasVal.Name = "lblIngrCasVal"
        Me.lblIngrCasVal.Size = New System.Drawing.Size(39, 13)
        Me.lblIngrCasVal.TabIndex = 187
        Me.lblIngrCasVal.Text = "300"
        Me.lblIngrCasVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbIngrSpd
        '
        Me.trbIngrSpd.AutoSize = False
        Me.trbIngrSpd.LargeChange = 1
        Me.trbIngrSpd.Location = New System.Drawing.Point(139, 43)
        Me.trbIngrSpd.Maximum = 55
        Me.trbIngrSpd.Minimum = 30
        Me.trbIngrSpd.Name = "trbIngrSpd"
        Me.trbIngrSpd.Size = New System.Drawing.Size(230, 22)
        Me.trbIngrSpd.TabIndex = 186
        Me.trbIngrSpd.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbIngrSpd.Value = 45
        '
        'lblRelAngleVal
        '
        Me.lblRelAngleVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelAngleVal.Location = New System.Drawing.Point(373, 215)
        Me.lblRelAngleVal.Name = "lblRelAngleVal"
        Me.lblRelAngleVal.Size = New System.Drawing.Size(39, 13)
        Me.lblRelAngleVal.TabIndex = 185
        Me.lblRelAngleVal.Text = "30"
        Me.lblRelAngleVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbReleaseAngle
        '
        Me.trbReleaseAngle.AutoSize = False
        Me.trbReleaseAngle.LargeChange = 1
        Me.trbReleaseAngle.Location = New System.Drawing.Point(139, 212)
        Me.trbReleaseAngle.Maximum = 45
        Me.trbReleaseAngle.Name = "trbReleaseAngle"
        Me.trbReleaseAngle.Size = New System.Drawing.Size(230, 22)
        Me.trbReleaseAngle.TabIndex = 184
        Me.trbReleaseAngle.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbReleaseAngle.Value = 10
        '
        'lblReleaseHeightVal
        '
        Me.lblReleaseHeightVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseHeightVal.Location = New System.Drawing.Point(363, 263)
        Me.lblReleaseHeightVal.Name = "lblReleaseHeightVal"
        Me.lblReleaseHeightVal.Size = New System.Drawing.Size(49, 13)
        Me.lblReleaseHeightVal.TabIndex = 183
        Me.lblReleaseHeightVal.Text = "10000"
        Me.lblReleaseHeightVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbReleaseHeight
        '
        Me.trbReleaseHeight.AutoSize = False
        Me.trbReleaseHeight.LargeChange = 1
        Me.trbReleaseHeight.Location = New System.Drawing.Point(139, 260)
        Me.trbReleaseHeight.Maximum = 100
        Me.trbReleaseHeight.Minimum = 1
        Me.trbReleaseHeight.Name = "trbReleaseHeight"
        Me.trbReleaseHeight.Size = New System.Drawing.Size(230, 22)
        Me.trbReleaseHeight.TabIndex = 182
        Me.trbReleaseHeight.TickFrequency = 100
        Me.trbReleaseHeight.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbReleaseHeight.Value = 100
        '
        'lblGVal
        '
        Me.lblGVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGVal.Location = New System.Drawing.Point(373, 94)
        Me.lblGVal.Name = "lblGVal"
        Me.lblGVal.Size = New System.Drawing.Size(39, 13)
        Me.lblGVal.TabIndex = 181
        Me.lblGVal.Text = "5"
        Me.lblGVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbG
        '
        Me.trbG.AutoSize = False
        Me.trbG.LargeChange = 1
        Me.trbG.Location = New System.Drawing.Point(139, 91)
        Me.trbG.Maximum = 6
        Me.trbG.Minimum = 2
        Me.trbG.Name = "trbG"
        Me.trbG.Size = New System.Drawing.Size(230, 22)
        Me.trbG.TabIndex = 180
        Me.trbG.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbG.Value = 6
        '
        'lblIngrHeightVal
        '
        Me.lblIngrHeightVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngrHeightVal.Location = New System.Drawing.Point(363, 70)
        Me.lblIngrHeightVal.Name = "lblIngrHeightVal"
        Me.lblIngrHeightVal.Size = New System.Drawing.Size(49, 13)
        Me.lblIngrHeightVal.TabIndex = 179
        Me.lblIngrHeightVal.Text = "10000"
        Me.lblIngrHeightVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbIngrHeight
        '
        Me.trbIngrHeight.AutoSize = False
        Me.trbIngrHeight.LargeChange = 100
        Me.trbIngrHeight.Location = New System.Drawing.Point(139, 67)
        Me.trbIngrHeight.Maximum = 100
        Me.trbIngrHeight.Minimum = 1
        Me.trbIngrHeight.Name = "trbIngrHeight"
        Me.trbIngrHeight.Size = New System.Drawing.Size(230, 22)
        Me.trbIngrHeight.TabIndex = 178
        Me.trbIngrHeight.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbIngrHeight.Value = 1
        '
        'lblRelCasVal
        '
        Me.lblRelCasVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelCasVal.Location = New System.Drawing.Point(373, 239)
        Me.lblRelCasVal.Name = "lblRelCasVal"
        Me.lblRelCasVal.Size = New System.Drawing.Size(39, 13)
        Me.lblRelCasVal.TabIndex = 177
        Me.lblRelCasVal.Text = "300"
        Me.lblRelCasVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'trbReleaseSpd
        '
        Me.trbReleaseSpd.AutoSize = False
        Me.trbReleaseSpd.LargeChange = 1
        Me.trbReleaseSpd.Location = New System.Drawing.Point(139, 236)
        Me.trbReleaseSpd.Maximum = 55
        Me.trbReleaseSpd.Minimum = 30
        Me.trbReleaseSpd.Name = "trbReleaseSpd"
        Me.trbReleaseSpd.Size = New System.Drawing.Size(230, 22)
        Me.trbReleaseSpd.TabIndex = 176
        Me.trbReleaseSpd.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbReleaseSpd.Value = 45
        '
        'lblApproachHed
        '
        Me.lblApproachHed.AutoSize = True
        Me.lblApproachHed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApproachHed.Location = New System.Drawing.Point(36, 455)
        Me.lblApproachHed.Name = "lblApproachHed"
        Me.lblApproachHed.Size = New System.Drawing.Size(114, 16)
        Me.lblApproachHed.TabIndex = 168
        Me.lblApproachHed.Text = "Approach Heading"
        '
        'lblAngleOffInput
        '
        Me.lblAngleOffInput.AutoSize = True
        Me.lblAngleOffInput.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAngleOffInput.Location = New System.Drawing.Point(36, 351)
        Me.lblAngleOffInput.Name = "lblAngleOffInput"
        Me.lblAngleOffInput.Size = New System.Drawing.Size(61, 16)
        Me.lblAngleOffInput.TabIndex = 167
        Me.lblAngleOffInput.Text = "Angle Off"
        Me.lblAngleOffInput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKts2
        '
        Me.lblKts2.AutoSize = True
        Me.lblKts2.BackColor = System.Drawing.Color.Transparent
        Me.lblKts2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKts2.Location = New System.Drawing.Point(418, 239)
        Me.lblKts2.Name = "lblKts2"
        Me.lblKts2.Size = New System.Drawing.Size(65, 16)
        Me.lblKts2.TabIndex = 161
        Me.lblKts2.Text = "kts (CAS)"
        '
        'lblDeg2
        '
        Me.lblDeg2.AutoSize = True
        Me.lblDeg2.BackColor = System.Drawing.Color.Transparent
        Me.lblDeg2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg2.Location = New System.Drawing.Point(418, 215)
        Me.lblDeg2.Name = "lblDeg2"
        Me.lblDeg2.Size = New System.Drawing.Size(29, 16)
        Me.lblDeg2.TabIndex = 160
        Me.lblDeg2.Text = "deg"
        '
        'lblReleaseData
        '
        Me.lblReleaseData.AutoSize = True
        Me.lblReleaseData.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseData.Location = New System.Drawing.Point(35, 185)
        Me.lblReleaseData.Name = "lblReleaseData"
        Me.lblReleaseData.Size = New System.Drawing.Size(109, 19)
        Me.lblReleaseData.TabIndex = 159
        Me.lblReleaseData.Text = "Release Data"
        Me.lblReleaseData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReleaseHeight
        '
        Me.lblReleaseHeight.AutoSize = True
        Me.lblReleaseHeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseHeight.Location = New System.Drawing.Point(36, 263)
        Me.lblReleaseHeight.Name = "lblReleaseHeight"
        Me.lblReleaseHeight.Size = New System.Drawing.Size(96, 16)
        Me.lblReleaseHeight.TabIndex = 158
        Me.lblReleaseHeight.Text = "Release Height"
        Me.lblReleaseHeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpeed
        '
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeed.Location = New System.Drawing.Point(36, 239)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(96, 16)
        Me.lblSpeed.TabIndex = 157
        Me.lblSpeed.Text = "Release Speed"
        Me.lblSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReleaseAngle
        '
        Me.lblReleaseAngle.AutoSize = True
        Me.lblReleaseAngle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReleaseAngle.Location = New System.Drawing.Point(35, 215)
        Me.lblReleaseAngle.Name = "lblReleaseAngle"
        Me.lblReleaseAngle.Size = New System.Drawing.Size(91, 16)
        Me.lblReleaseAngle.TabIndex = 156
        Me.lblReleaseAngle.Text = "Release Angle"
        Me.lblReleaseAngle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNm1
        '
        Me.lblNm1.BackColor = System.Drawing.Color.Transparent
        Me.lblNm1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNm1.Location = New System.Drawing.Point(412, 143)
        Me.lblNm1.Name = "lblNm1"
        Me.lblNm1.Size = New System.Drawing.Size(26, 16)
        Me.lblNm1.TabIndex = 152
        Me.lblNm1.Text = "nm"
        '
        'lblG
        '
        Me.lblG.AutoSize = True
        Me.lblG.BackColor = System.Drawing.Color.Transparent
        Me.lblG.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG.Location = New System.Drawing.Point(412, 94)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(15, 16)
        Me.lblG.TabIndex = 151
        Me.lblG.Text = "g"
        '
        'lblFeet1
        '
        Me.lblFeet1.AutoSize = True
        Me.lblFeet1.BackColor = System.Drawing.Color.Transparent
        Me.lblFeet1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeet1.Location = New System.Drawing.Point(412, 70)
        Me.lblFeet1.Name = "lblFeet1"
        Me.lblFeet1.Size = New System.Drawing.Size(29, 16)
        Me.lblFeet1.TabIndex = 150
        Me.lblFeet1.Text = "feet"
        '
        'lblKTS1
        '
        Me.lblKTS1.BackColor = System.Drawing.Color.Transparent
        Me.lblKTS1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKTS1.Location = New System.Drawing.Point(412, 46)
        Me.lblKTS1.Name = "lblKTS1"
        Me.lblKTS1.Size = New System.Drawing.Size(65, 16)
        Me.lblKTS1.TabIndex = 149
        Me.lblKTS1.Text = "kts (CAS)"
        '
        'lblIngressData
        '
        Me.lblIngressData.AutoSize = True
        Me.lblIngressData.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngressData.Location = New System.Drawing.Point(35, 16)
        Me.lblIngressData.Name = "lblIngressData"
        Me.lblIngressData.Size = New System.Drawing.Size(105, 19)
        Me.lblIngressData.TabIndex = 147
        Me.lblIngressData.Text = "Ingress Data"
        Me.lblIngressData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIngressHeight
        '
        Me.lblIngressHeight.AutoSize = True
        Me.lblIngressHeight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngressHeight.Location = New System.Drawing.Point(35, 70)
        Me.lblIngressHeight.Name = "lblIngressHeight"
        Me.lblIngressHeight.Size = New System.Drawing.Size(91, 16)
        Me.lblIngressHeight.TabIndex = 143
        Me.lblIngressHeight.Text = "Ingress Height"
        Me.lblIngressHeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOA2toPUP
        '
        Me.lblOA2toPUP.AutoSize = True
        Me.lblOA2toPUP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOA2toPUP.Location = New System.Drawing.Point(35, 143)
        Me.lblOA2toPUP.Name = "lblOA2toPUP"
        Me.lblOA2toPUP.Size = New System.Drawing.Size(105, 16)
        Me.lblOA2toPUP.TabIndex = 142
        Me.lblOA2toPUP.Text = "OA2 to PUP dist"
        Me.lblOA2toPUP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIngressSpeed
        '
        Me.lblIngressSpeed.AutoSize = True
        Me.lblIngressSpeed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIngressSpeed.Location = New System.Drawing.Point(35, 46)
        Me.lblIngressSpeed.Name = "lblIngressSpeed"
        Me.lblIngressSpeed.Size = New System.Drawing.Size(89, 16)
        Me.lblIngressSpeed.TabIndex = 141
        Me.lblIngressSpeed.Text = "Ingress speed"
        Me.lblIngressSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTurnToTarget
        '
        Me.lblTurnToTarget.AutoSize = True
        Me.lblTurnToTarget.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurnToTarget.Location = New System.Drawing.Point(35, 118)
        Me.lblTurnToTarget.Name = "lblTurnToTarget"
        Me.lblTurnToTarget.Size = New System.Drawing.Size(89, 16)
        Me.lblTurnToTarget.TabIndex = 135
        Me.lblTurnToTarget.Text = "Turn To Target"
        Me.lblTurnToTarget.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPullingGs
        '
        Me.lblPullingGs.AutoSize = True
        Me.lblPullingGs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPullingGs.Location = New System.Drawing.Point(35, 94)
        Me.lblPullingGs.Name = "lblPullingGs"
        Me.lblPullingGs.Size = New System.Drawing.Size(70, 16)
        Me.lblPullingGs.TabIndex = 140
        Me.lblPullingGs.Text = "Pulling G's"
        Me.lblPullingGs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lblDEDvip_1
        '
        Me.lblDEDvip_1.AutoSize = True
        Me.lblDEDvip_1.BackColor = System.Drawing.Color.Black
        Me.lblDEDvip_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDvip_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDvip_1.Location = New System.Drawing.Point(75, 8)
        Me.lblDEDvip_1.Name = "lblDEDvip_1"
        Me.lblDEDvip_1.Size = New System.Drawing.Size(78, 16)
        Me.lblDEDvip_1.TabIndex = 0
        Me.lblDEDvip_1.Text = "VIP-TO-TGT"
        Me.lblDEDvip_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDEDRef
        '
        Me.lblDEDRef.AutoSize = True
        Me.lblDEDRef.BackColor = System.Drawing.Color.Transparent
        Me.lblDEDRef.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDRef.Location = New System.Drawing.Point(125, 62)
        Me.lblDEDRef.Name = "lblDEDRef"
        Me.lblDEDRef.Size = New System.Drawing.Size(64, 14)
        Me.lblDEDRef.TabIndex = 146
        Me.lblDEDRef.Text = "Reference"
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
        'pnlBlocked_3
        '
        Me.pnlBlocked_3.BackgroundImage = CType(resources.GetObject("pnlBlocked_3.BackgroundImage"), System.Drawing.Image)
        Me.pnlBlocked_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlBlocked_3.Location = New System.Drawing.Point(239, 46)
        Me.pnlBlocked_3.Name = "pnlBlocked_3"
        Me.pnlBlocked_3.Size = New System.Drawing.Size(46, 18)
        Me.pnlBlocked_3.TabIndex = 147
        '
        'lblDED_Ref_VIP
        '
        Me.lblDED_Ref_VIP.AutoSize = True
        Me.lblDED_Ref_VIP.BackColor = System.Drawing.Color.Transparent
        Me.lblDED_Ref_VIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDED_Ref_VIP.Location = New System.Drawing.Point(255, 44)
        Me.lblDED_Ref_VIP.Name = "lblDED_Ref_VIP"
        Me.lblDED_Ref_VIP.Size = New System.Drawing.Size(25, 14)
        Me.lblDED_Ref_VIP.TabIndex = 144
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
        Me.pnlDED_Ref_Down.TabIndex = 143
        '
        'lblDEDOA1_1
        '
        Me.lblDEDOA1_1.AutoSize = True
        Me.lblDEDOA1_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA1_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA1_1.Location = New System.Drawing.Point(68, 8)
        Me.lblDEDOA1_1.Name = "lblDEDOA1_1"
        Me.lblDEDOA1_1.Size = New System.Drawing.Size(92, 16)
        Me.lblDEDOA1_1.TabIndex = 0
        Me.lblDEDOA1_1.Text = "DEST      OA1"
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
        'lblDED_Ref_VRP
        '
        Me.lblDED_Ref_VRP.AutoSize = True
        Me.lblDED_Ref_VRP.BackColor = System.Drawing.Color.Transparent
        Me.lblDED_Ref_VRP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDED_Ref_VRP.Location = New System.Drawing.Point(255, 80)
        Me.lblDED_Ref_VRP.Name = "lblDED_Ref_VRP"
        Me.lblDED_Ref_VRP.Size = New System.Drawing.Size(29, 14)
        Me.lblDED_Ref_VRP.TabIndex = 145
        Me.lblDED_Ref_VRP.Text = "VRP"
        '
        'lblDEDData
        '
        Me.lblDEDData.AutoSize = True
        Me.lblDEDData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDData.Location = New System.Drawing.Point(154, 12)
        Me.lblDEDData.Name = "lblDEDData"
        Me.lblDEDData.Size = New System.Drawing.Size(125, 18)
        Me.lblDEDData.TabIndex = 55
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
        Me.lblTargetHUDval.TabIndex = 35
        Me.lblTargetHUDval.Text = "YES"
        Me.lblTargetHUDval.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTargetHUD
        '
        Me.lblTargetHUD.AutoSize = True
        Me.lblTargetHUD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTargetHUD.Location = New System.Drawing.Point(110, 538)
        Me.lblTargetHUD.Name = "lblTargetHUD"
        Me.lblTargetHUD.Size = New System.Drawing.Size(149, 16)
        Me.lblTargetHUD.TabIndex = 34
        Me.lblTargetHUD.Text = "Target visible in the HUD"
        '
        'pnlExtraInfo
        '
        Me.pnlExtraInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlExtraInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlExtraInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlExtraInfo.Controls.Add(Me.lblBombrangeNmInfo)
        Me.pnlExtraInfo.Controls.Add(Me.lblBombrangeNmVal)
        Me.pnlExtraInfo.Controls.Add(Me.btnSaveDTC)
        Me.pnlExtraInfo.Controls.Add(Me.lblFeet4)
        Me.pnlExtraInfo.Controls.Add(Me.lblFeet3)
        Me.pnlExtraInfo.Controls.Add(Me.lblKts3)
        Me.pnlExtraInfo.Controls.Add(Me.lblExtraInfo)
        Me.pnlExtraInfo.Controls.Add(Me.lblTASval)
        Me.pnlExtraInfo.Controls.Add(Me.lblTAS)
        Me.pnlExtraInfo.Controls.Add(Me.lblBombrangeVal)
        Me.pnlExtraInfo.Controls.Add(Me.lblMAPVal)
        Me.pnlExtraInfo.Controls.Add(Me.lblMAP)
        Me.pnlExtraInfo.Controls.Add(Me.lblBombRange)
        Me.pnlExtraInfo.ForeColor = System.Drawing.Color.White
        Me.pnlExtraInfo.Location = New System.Drawing.Point(13, 585)
        Me.pnlExtraInfo.Name = "pnlExtraInfo"
        Me.pnlExtraInfo.Size = New System.Drawing.Size(507, 100)
        Me.pnlExtraInfo.TabIndex = 73
        '
        'lblBombrangeNmInfo
        '
        Me.lblBombrangeNmInfo.AutoSize = True
        Me.lblBombrangeNmInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblBombrangeNmInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBombrangeNmInfo.Location = New System.Drawing.Point(291, 72)
        Me.lblBombrangeNmInfo.Name = "lblBombrangeNmInfo"
        Me.lblBombrangeNmInfo.Size = New System.Drawing.Size(26, 16)
        Me.lblBombrangeNmInfo.TabIndex = 168
        Me.lblBombrangeNmInfo.Text = "nm"
        '
        'lblBombrangeNmVal
        '
        Me.lblBombrangeNmVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBombrangeNmVal.Location = New System.Drawing.Point(249, 72)
        Me.lblBombrangeNmVal.Name = "lblBombrangeNmVal"
        Me.lblBombrangeNmVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBombrangeNmVal.Size = New System.Drawing.Size(36, 16)
        Me.lblBombrangeNmVal.TabIndex = 167
        Me.lblBombrangeNmVal.Text = "1"
        '
        'btnSaveDTC
        '
        Me.btnSaveDTC.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveDTC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDTC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDTC.ForeColor = System.Drawing.Color.Black
        Me.btnSaveDTC.Location = New System.Drawing.Point(324, 33)
        Me.btnSaveDTC.Name = "btnSaveDTC"
        Me.btnSaveDTC.Size = New System.Drawing.Size(108, 30)
        Me.btnSaveDTC.TabIndex = 166
        Me.btnSaveDTC.Text = "Save to DTC"
        Me.btnSaveDTC.UseVisualStyleBackColor = False
        '
        'lblFeet4
        '
        Me.lblFeet4.AutoSize = True
        Me.lblFeet4.BackColor = System.Drawing.Color.Transparent
        Me.lblFeet4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeet4.Location = New System.Drawing.Point(226, 72)
        Me.lblFeet4.Name = "lblFeet4"
        Me.lblFeet4.Size = New System.Drawing.Size(29, 16)
        Me.lblFeet4.TabIndex = 134
        Me.lblFeet4.Text = "feet"
        '
        'lblFeet3
        '
        Me.lblFeet3.AutoSize = True
        Me.lblFeet3.BackColor = System.Drawing.Color.Transparent
        Me.lblFeet3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFeet3.Location = New System.Drawing.Point(226, 51)
        Me.lblFeet3.Name = "lblFeet3"
        Me.lblFeet3.Size = New System.Drawing.Size(29, 16)
        Me.lblFeet3.TabIndex = 133
        Me.lblFeet3.Text = "feet"
        '
        'lblKts3
        '
        Me.lblKts3.AutoSize = True
        Me.lblKts3.BackColor = System.Drawing.Color.Transparent
        Me.lblKts3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKts3.Location = New System.Drawing.Point(226, 31)
        Me.lblKts3.Name = "lblKts3"
        Me.lblKts3.Size = New System.Drawing.Size(26, 16)
        Me.lblKts3.TabIndex = 131
        Me.lblKts3.Text = "kts"
        '
        'lblExtraInfo
        '
        Me.lblExtraInfo.AutoSize = True
        Me.lblExtraInfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtraInfo.Location = New System.Drawing.Point(35, 9)
        Me.lblExtraInfo.Name = "lblExtraInfo"
        Me.lblExtraInfo.Size = New System.Drawing.Size(72, 18)
        Me.lblExtraInfo.TabIndex = 39
        Me.lblExtraInfo.Text = "Extra Info"
        Me.lblExtraInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTASval
        '
        Me.lblTASval.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTASval.Location = New System.Drawing.Point(129, 31)
        Me.lblTASval.Name = "lblTASval"
        Me.lblTASval.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTASval.Size = New System.Drawing.Size(80, 16)
        Me.lblTASval.TabIndex = 37
        Me.lblTASval.Text = "400"
        '
        'lblTAS
        '
        Me.lblTAS.AutoSize = True
        Me.lblTAS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTAS.Location = New System.Drawing.Point(35, 31)
        Me.lblTAS.Name = "lblTAS"
        Me.lblTAS.Size = New System.Drawing.Size(93, 16)
        Me.lblTAS.TabIndex = 36
        Me.lblTAS.Text = "TAS at release"
        '
        'lblBombrangeVal
        '
        Me.lblBombrangeVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBombrangeVal.Location = New System.Drawing.Point(129, 72)
        Me.lblBombrangeVal.Name = "lblBombrangeVal"
        Me.lblBombrangeVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblBombrangeVal.Size = New System.Drawing.Size(80, 16)
        Me.lblBombrangeVal.TabIndex = 33
        Me.lblBombrangeVal.Text = "1"
        '
        'lblMAPVal
        '
        Me.lblMAPVal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAPVal.Location = New System.Drawing.Point(129, 51)
        Me.lblMAPVal.Name = "lblMAPVal"
        Me.lblMAPVal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblMAPVal.Size = New System.Drawing.Size(80, 16)
        Me.lblMAPVal.TabIndex = 32
        Me.lblMAPVal.Text = "1"
        '
        'lblMAP
        '
        Me.lblMAP.AutoSize = True
        Me.lblMAP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAP.Location = New System.Drawing.Point(37, 51)
        Me.lblMAP.Name = "lblMAP"
        Me.lblMAP.Size = New System.Drawing.Size(37, 16)
        Me.lblMAP.TabIndex = 30
        Me.lblMAP.Text = "MAP"
        '
        'lblBombRange
        '
        Me.lblBombRange.AutoSize = True
        Me.lblBombRange.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBombRange.Location = New System.Drawing.Point(37, 72)
        Me.lblBombRange.Name = "lblBombRange"
        Me.lblBombRange.Size = New System.Drawing.Size(79, 16)
        Me.lblBombRange.TabIndex = 31
        Me.lblBombRange.Text = "BombRange"
        '
        'pnlDED_Ref_Up
        '
        Me.pnlDED_Ref_Up.BackColor = System.Drawing.Color.Transparent
        Me.pnlDED_Ref_Up.BackgroundImage = CType(resources.GetObject("pnlDED_Ref_Up.BackgroundImage"), System.Drawing.Image)
        Me.pnlDED_Ref_Up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlDED_Ref_Up.Location = New System.Drawing.Point(191, 40)
        Me.pnlDED_Ref_Up.Name = "pnlDED_Ref_Up"
        Me.pnlDED_Ref_Up.Size = New System.Drawing.Size(62, 57)
        Me.pnlDED_Ref_Up.TabIndex = 142
        '
        'pnlDEDvipoa1
        '
        Me.pnlDEDvipoa1.BackColor = System.Drawing.Color.Black
        Me.pnlDEDvipoa1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDvipoa1.Controls.Add(Me.lblOA1wp)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblOA1elv)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblOA1brg)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblOA1rng)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblDEDOA1_52)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblDEDOA1_51)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblDEDOA1_5)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblDEDOA1_1)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblDEDOA1_3)
        Me.pnlDEDvipoa1.Controls.Add(Me.lblDEDOA1_4)
        Me.pnlDEDvipoa1.Location = New System.Drawing.Point(95, 315)
        Me.pnlDEDvipoa1.Name = "pnlDEDvipoa1"
        Me.pnlDEDvipoa1.Size = New System.Drawing.Size(234, 96)
        Me.pnlDEDvipoa1.TabIndex = 63
        '
        'pnlDEDData
        '
        Me.pnlDEDData.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlDEDData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlDEDData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDData.Controls.Add(Me.lblPUPnmName)
        Me.pnlDEDData.Controls.Add(Me.lblPUPnm)
        Me.pnlDEDData.Controls.Add(Me.lblVIPnmName)
        Me.pnlDEDData.Controls.Add(Me.lblVIPnm)
        Me.pnlDEDData.Controls.Add(Me.lblOA2nmName)
        Me.pnlDEDData.Controls.Add(Me.lblOA1nmName)
        Me.pnlDEDData.Controls.Add(Me.lblOA1nm)
        Me.pnlDEDData.Controls.Add(Me.lblOA2nm)
        Me.pnlDEDData.Controls.Add(Me.pnlDEDvip)
        Me.pnlDEDData.Controls.Add(Me.pnlBlocked_3)
        Me.pnlDEDData.Controls.Add(Me.lblDEDRef)
        Me.pnlDEDData.Controls.Add(Me.lblDED_Ref_VRP)
        Me.pnlDEDData.Controls.Add(Me.lblDED_Ref_VIP)
        Me.pnlDEDData.Controls.Add(Me.pnlDED_Ref_Down)
        Me.pnlDEDData.Controls.Add(Me.pnlDED_Ref_Up)
        Me.pnlDEDData.Controls.Add(Me.lblDEDData)
        Me.pnlDEDData.Controls.Add(Me.lblTargetHUDval)
        Me.pnlDEDData.Controls.Add(Me.lblTargetHUD)
        Me.pnlDEDData.Controls.Add(Me.pnlDEDvippup)
        Me.pnlDEDData.Controls.Add(Me.pnlDEDvipoa1)
        Me.pnlDEDData.Controls.Add(Me.pnlDEDvipoa2)
        Me.pnlDEDData.ForeColor = System.Drawing.Color.White
        Me.pnlDEDData.Location = New System.Drawing.Point(526, 15)
        Me.pnlDEDData.Name = "pnlDEDData"
        Me.pnlDEDData.Size = New System.Drawing.Size(475, 670)
        Me.pnlDEDData.TabIndex = 74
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
        Me.lblPUPnmName.TabIndex = 155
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
        Me.lblPUPnm.TabIndex = 154
        Me.lblPUPnm.Text = "1"
        '
        'lblVIPnmName
        '
        Me.lblVIPnmName.AutoSize = True
        Me.lblVIPnmName.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPnmName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPnmName.Location = New System.Drawing.Point(365, 164)
        Me.lblVIPnmName.Name = "lblVIPnmName"
        Me.lblVIPnmName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVIPnmName.Size = New System.Drawing.Size(26, 16)
        Me.lblVIPnmName.TabIndex = 153
        Me.lblVIPnmName.Text = "nm"
        '
        'lblVIPnm
        '
        Me.lblVIPnm.BackColor = System.Drawing.Color.Transparent
        Me.lblVIPnm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVIPnm.Location = New System.Drawing.Point(329, 164)
        Me.lblVIPnm.Name = "lblVIPnm"
        Me.lblVIPnm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVIPnm.Size = New System.Drawing.Size(40, 16)
        Me.lblVIPnm.TabIndex = 152
        Me.lblVIPnm.Text = "1"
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
        Me.lblOA2nmName.TabIndex = 150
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
        Me.lblOA1nmName.TabIndex = 151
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
        Me.lblOA1nm.TabIndex = 149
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
        Me.lblOA2nm.TabIndex = 148
        Me.lblOA2nm.Text = "1"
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
        Me.pnlDEDvip.TabIndex = 62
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
        'pnlDEDvippup
        '
        Me.pnlDEDvippup.BackColor = System.Drawing.Color.Black
        Me.pnlDEDvippup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDvippup.Controls.Add(Me.lblPUPwp)
        Me.pnlDEDvippup.Controls.Add(Me.lblDEDpup_2)
        Me.pnlDEDvippup.Controls.Add(Me.lblPUPelv)
        Me.pnlDEDvippup.Controls.Add(Me.lblPUPrng)
        Me.pnlDEDvippup.Controls.Add(Me.lblPUPbrg)
        Me.pnlDEDvippup.Controls.Add(Me.lblDEDpup_52)
        Me.pnlDEDvippup.Controls.Add(Me.lblDEDpup_51)
        Me.pnlDEDvippup.Controls.Add(Me.lblDEDpup_5)
        Me.pnlDEDvippup.Controls.Add(Me.lblDEDpup_3)
        Me.pnlDEDvippup.Controls.Add(Me.lblDEDpup_4)
        Me.pnlDEDvippup.Controls.Add(Me.lblDEDpup_1)
        Me.pnlDEDvippup.Location = New System.Drawing.Point(95, 209)
        Me.pnlDEDvippup.Name = "pnlDEDvippup"
        Me.pnlDEDvippup.Size = New System.Drawing.Size(234, 96)
        Me.pnlDEDvippup.TabIndex = 65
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
        Me.lblDEDpup_1.AutoSize = True
        Me.lblDEDpup_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDpup_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDpup_1.Location = New System.Drawing.Point(75, 8)
        Me.lblDEDpup_1.Name = "lblDEDpup_1"
        Me.lblDEDpup_1.Size = New System.Drawing.Size(81, 16)
        Me.lblDEDpup_1.TabIndex = 0
        Me.lblDEDpup_1.Text = "VIP-TO-PUP"
        '
        'pnlDEDvipoa2
        '
        Me.pnlDEDvipoa2.BackColor = System.Drawing.Color.Black
        Me.pnlDEDvipoa2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDEDvipoa2.Controls.Add(Me.lblOA2wp)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblOA2elv)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblOA2brg)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblOA2rng)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblDEDOA2_52)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblDEDOA2_51)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblDEDOA2_5)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblDEDOA2_4)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblDEDOA2_3)
        Me.pnlDEDvipoa2.Controls.Add(Me.lblDEDOA2_1)
        Me.pnlDEDvipoa2.Location = New System.Drawing.Point(95, 421)
        Me.pnlDEDvipoa2.Name = "pnlDEDvipoa2"
        Me.pnlDEDvipoa2.Size = New System.Drawing.Size(234, 96)
        Me.pnlDEDvipoa2.TabIndex = 64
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
        Me.lblDEDOA2_1.AutoSize = True
        Me.lblDEDOA2_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEDOA2_1.ForeColor = System.Drawing.Color.Yellow
        Me.lblDEDOA2_1.Location = New System.Drawing.Point(68, 8)
        Me.lblDEDOA2_1.Name = "lblDEDOA2_1"
        Me.lblDEDOA2_1.Size = New System.Drawing.Size(88, 16)
        Me.lblDEDOA2_1.TabIndex = 0
        Me.lblDEDOA2_1.Text = "DEST     OA2"
        '
        'cntTOSS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlName)
        Me.Controls.Add(Me.pnlAdvanced)
        Me.Controls.Add(Me.pnlExtraInfo)
        Me.Controls.Add(Me.pnlDEDData)
        Me.Controls.Add(Me.pnlSelections)
        Me.Controls.Add(Me.pnlProfile)
        Me.Name = "cntTOSS"
        Me.Size = New System.Drawing.Size(1016, 688)
        Me.pnlName.ResumeLayout(False)
        Me.pnlName.PerformLayout()
        Me.grpCoordinates.ResumeLayout(False)
        Me.grpCoordinates.PerformLayout()
        CType(Me.numWaypoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSelections.ResumeLayout(False)
        Me.pnlSelections.PerformLayout()
        Me.pnlProfile.ResumeLayout(False)
        Me.pnlProfile.PerformLayout()
        CType(Me.trbZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picSatView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAdvanced.ResumeLayout(False)
        Me.pnlAdvanced.PerformLayout()
        CType(Me.trbHeading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbAngleOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbOa2ToPup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbTurn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbIngrSpd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbReleaseAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbReleaseHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbIngrHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbReleaseSpd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExtraInfo.ResumeLayout(False)
        Me.pnlExtraInfo.PerformLayout()
        Me.pnlDEDvipoa1.ResumeLayout(False)
        Me.pnlDEDvipoa1.PerformLayout()
        Me.pnlDEDData.ResumeLayout(False)
        Me.pnlDEDData.PerformLayout()
        Me.pnlDEDvip.ResumeLayout(False)
        Me.pnlDEDvip.PerformLayout()
        Me.pnlDEDvippup.ResumeLayout(False)
        Me.pnlDEDvippup.PerformLayout()
        Me.pnlDEDvipoa2.ResumeLayout(False)
        Me.pnlDEDvipoa2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
