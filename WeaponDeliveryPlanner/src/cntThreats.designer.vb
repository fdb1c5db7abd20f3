Partial Class cntThreats
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cntThreats))
        Me.lblADAType = New System.Windows.Forms.Label()
        Me.lblLine25 = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.lblLineVal25 = New System.Windows.Forms.Label()
        Me.lblSide = New System.Windows.Forms.Label()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.lblLineVal24 = New System.Windows.Forms.Label()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.pnlTypeLeftUp = New System.Windows.Forms.Panel()
        Me.pnlTypeRight = New System.Windows.Forms.Panel()
        Me.lblDescript_1 = New System.Windows.Forms.Label()
        Me.lblDescript_2 = New System.Windows.Forms.Label()
        Me.pnlTypeRightUp = New System.Windows.Forms.Panel()
        Me.lblDescript_3 = New System.Windows.Forms.Label()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.lblLineVal26 = New System.Windows.Forms.Label()
        Me.lblLine26 = New System.Windows.Forms.Label()
        Me.grpMissileClassification = New System.Windows.Forms.GroupBox()
        Me.lblMissileClassificationTargetEnvironmentType1 = New System.Windows.Forms.Label()
        Me.lblMissileClassificationTargetEnvironment1 = New System.Windows.Forms.Label()
        Me.lblMissileClassificationLaunchEnvironment1 = New System.Windows.Forms.Label()
        Me.lblMissileClassificationTargetEnvironmentType = New System.Windows.Forms.Label()
        Me.lblMissileClassificationTargetEnvironment = New System.Windows.Forms.Label()
        Me.lblMissileClassificationLaunchEnvironment = New System.Windows.Forms.Label()
        Me.lblMissileClassification = New System.Windows.Forms.Label()
        Me.picRwrFireCont = New System.Windows.Forms.PictureBox()
        Me.picRwrAcq = New System.Windows.Forms.PictureBox()
        Me.lblFc = New System.Windows.Forms.Label()
        Me.btnPlayFc = New System.Windows.Forms.Button()
        Me.grpRadars = New System.Windows.Forms.GroupBox()
        Me.lblSearchRadarVal = New System.Windows.Forms.Label()
        Me.lblSearchRadar = New System.Windows.Forms.Label()
        Me.lblIffVal = New System.Windows.Forms.Label()
        Me.lblHeightFinderVal = New System.Windows.Forms.Label()
        Me.lblFireContRadarVal = New System.Windows.Forms.Label()
        Me.lblAcquisitionRadarVal = New System.Windows.Forms.Label()
        Me.lblIff = New System.Windows.Forms.Label()
        Me.lblHeightFinder = New System.Windows.Forms.Label()
        Me.lblFireContRadar = New System.Windows.Forms.Label()
        Me.lblAcquisitionRadar = New System.Windows.Forms.Label()
        Me.lblLine24 = New System.Windows.Forms.Label()
        Me.lblLineVal23 = New System.Windows.Forms.Label()
        Me.lblLine23 = New System.Windows.Forms.Label()
        Me.lblLineVal22 = New System.Windows.Forms.Label()
        Me.lblLine22 = New System.Windows.Forms.Label()
        Me.lblLineVal21 = New System.Windows.Forms.Label()
        Me.lblLine21 = New System.Windows.Forms.Label()
        Me.lblLineVal20 = New System.Windows.Forms.Label()
        Me.lblLine20 = New System.Windows.Forms.Label()
        Me.lblLineVal19 = New System.Windows.Forms.Label()
        Me.lblLine19 = New System.Windows.Forms.Label()
        Me.lblLineVal18 = New System.Windows.Forms.Label()
        Me.lblLine18 = New System.Windows.Forms.Label()
        Me.lblLineVal17 = New System.Windows.Forms.Label()
        Me.lblLine17 = New System.Windows.Forms.Label()
        Me.lblLineVal16 = New System.Windows.Forms.Label()
        Me.lblLine16 = New System.Windows.Forms.Label()
        Me.lblAcq = New System.Windows.Forms.Label()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.btnPlayAcq = New System.Windows.Forms.Button()
        Me.btnPlay = New System.Windows.Forms.Button()
        Me.lblLineVal8 = New System.Windows.Forms.Label()
        Me.lblLineVal7 = New System.Windows.Forms.Label()
        Me.lblLine8 = New System.Windows.Forms.Label()
        Me.lblLine7 = New System.Windows.Forms.Label()
        Me.lblLineVal10 = New System.Windows.Forms.Label()
        Me.lblLine10 = New System.Windows.Forms.Label()
        Me.lblLineVal15 = New System.Windows.Forms.Label()
        Me.lblLineVal14 = New System.Windows.Forms.Label()
        Me.lblLineVal13 = New System.Windows.Forms.Label()
        Me.lblLine15 = New System.Windows.Forms.Label()
        Me.lblLine14 = New System.Windows.Forms.Label()
        Me.lblLine13 = New System.Windows.Forms.Label()
        Me.lblLineVal12 = New System.Windows.Forms.Label()
        Me.lblLine12 = New System.Windows.Forms.Label()
        Me.lblLineVal1 = New System.Windows.Forms.Label()
        Me.lblLine1 = New System.Windows.Forms.Label()
        Me.lblLineVal11 = New System.Windows.Forms.Label()
        Me.lblLineVal9 = New System.Windows.Forms.Label()
        Me.lblLineVal6 = New System.Windows.Forms.Label()
        Me.lblLineVal5 = New System.Windows.Forms.Label()
        Me.lblLineVal4 = New System.Windows.Forms.Label()
        Me.lblLineVal3 = New System.Windows.Forms.Label()
        Me.lblLineVal2 = New System.Windows.Forms.Label()
        Me.lblCodeVal = New System.Windows.Forms.Label()
        Me.picRwr = New System.Windows.Forms.PictureBox()
        Me.lblRWR = New System.Windows.Forms.Label()
        Me.lblLine11 = New System.Windows.Forms.Label()
        Me.lblLine9 = New System.Windows.Forms.Label()
        Me.lblLine6 = New System.Windows.Forms.Label()
        Me.lblLine5 = New System.Windows.Forms.Label()
        Me.lblLine4 = New System.Windows.Forms.Label()
        Me.lblLine3 = New System.Windows.Forms.Label()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.lblDescript_4 = New System.Windows.Forms.Label()
        Me.lblList = New System.Windows.Forms.Label()
        Me.pnlList = New System.Windows.Forms.Panel()
        Me.chbNatoName = New System.Windows.Forms.CheckBox()
        Me.chkInFalcon = New System.Windows.Forms.CheckBox()
        Me.lstName = New System.Windows.Forms.ListBox()
        Me.lblTypeRight = New System.Windows.Forms.Label()
        Me.lblTypeLeftUp = New System.Windows.Forms.Label()
        Me.lblTypeLeft = New System.Windows.Forms.Label()
        Me.lblTypeRightUp = New System.Windows.Forms.Label()
        Me.pnlTypeLeft = New System.Windows.Forms.Panel()
        Me.pnlSelections = New System.Windows.Forms.Panel()
        Me.btnMissileClassification = New System.Windows.Forms.Button()
        Me.btnSaveXml = New System.Windows.Forms.Button()
        Me.btnReloadXml = New System.Windows.Forms.Button()
        Me.lblThreatsName = New System.Windows.Forms.Label()
        Me.pnlName = New System.Windows.Forms.Panel()
        Me.imgRWR = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlInfo.SuspendLayout()
        Me.grpMissileClassification.SuspendLayout()
        CType(Me.picRwrFireCont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRwrAcq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRadars.SuspendLayout()
        CType(Me.picRwr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInfo.SuspendLayout()
        Me.pnlList.SuspendLayout()
        Me.pnlSelections.SuspendLayout()
        Me.pnlName.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblADAType
        '
        Me.lblADAType.AutoSize = True
        Me.lblADAType.BackColor = System.Drawing.Color.Transparent
        Me.lblADAType.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADAType.ForeColor = System.Drawing.Color.White
        Me.lblADAType.Location = New System.Drawing.Point(381, 41)
        Me.lblADAType.Name = "lblADAType"
        Me.lblADAType.Size = New System.Drawing.Size(41, 18)
        Me.lblADAType.TabIndex = 72
        Me.lblADAType.Text = "Type"
        '
        'lblLine25
        '
        Me.lblLine25.AutoSize = True
        Me.lblLine25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine25.ForeColor = System.Drawing.Color.White
        Me.lblLine25.Location = New System.Drawing.Point(14, 487)
        Me.lblLine25.Name = "lblLine25"
        Me.lblLine25.Size = New System.Drawing.Size(39, 14)
        Me.lblLine25.TabIndex = 91
        Me.lblLine25.Text = "Line25"
        '
        'lblRight
        '
        Me.lblRight.AutoSize = True
        Me.lblRight.BackColor = System.Drawing.Color.Transparent
        Me.lblRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRight.ForeColor = System.Drawing.Color.White
        Me.lblRight.Location = New System.Drawing.Point(274, 23)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(54, 16)
        Me.lblRight.TabIndex = 65
        Me.lblRight.Text = "OPFOR"
        '
        'lblLeft
        '
        Me.lblLeft.AutoSize = True
        Me.lblLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeft.ForeColor = System.Drawing.Color.White
        Me.lblLeft.Location = New System.Drawing.Point(169, 23)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(43, 16)
        Me.lblLeft.TabIndex = 64
        Me.lblLeft.Text = "NATO"
        '
        'lblLineVal25
        '
        Me.lblLineVal25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal25.ForeColor = System.Drawing.Color.White
        Me.lblLineVal25.Location = New System.Drawing.Point(109, 487)
        Me.lblLineVal25.Name = "lblLineVal25"
        Me.lblLineVal25.Size = New System.Drawing.Size(575, 14)
        Me.lblLineVal25.TabIndex = 92
        Me.lblLineVal25.Text = "LineVal25"
        '
        'lblSide
        '
        Me.lblSide.AutoSize = True
        Me.lblSide.BackColor = System.Drawing.Color.Transparent
        Me.lblSide.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSide.ForeColor = System.Drawing.Color.White
        Me.lblSide.Location = New System.Drawing.Point(115, 41)
        Me.lblSide.Name = "lblSide"
        Me.lblSide.Size = New System.Drawing.Size(41, 18)
        Me.lblSide.TabIndex = 61
        Me.lblSide.Text = "Side"
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.Transparent
        Me.pnlRight.BackgroundImage = CType(resources.GetObject("pnlRight.BackgroundImage"), System.Drawing.Image)
        Me.pnlRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRight.ForeColor = System.Drawing.Color.White
        Me.pnlRight.Location = New System.Drawing.Point(215, 20)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(57, 62)
        Me.pnlRight.TabIndex = 63
        '
        'lblLineVal24
        '
        Me.lblLineVal24.AutoSize = True
        Me.lblLineVal24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal24.ForeColor = System.Drawing.Color.White
        Me.lblLineVal24.Location = New System.Drawing.Point(109, 468)
        Me.lblLineVal24.Name = "lblLineVal24"
        Me.lblLineVal24.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal24.TabIndex = 90
        Me.lblLineVal24.Text = "LineVal24"
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.Transparent
        Me.pnlLeft.BackgroundImage = CType(resources.GetObject("pnlLeft.BackgroundImage"), System.Drawing.Image)
        Me.pnlLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlLeft.ForeColor = System.Drawing.Color.White
        Me.pnlLeft.Location = New System.Drawing.Point(215, 20)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(57, 62)
        Me.pnlLeft.TabIndex = 62
        '
        'pnlTypeLeftUp
        '
        Me.pnlTypeLeftUp.BackColor = System.Drawing.Color.Transparent
        Me.pnlTypeLeftUp.BackgroundImage = CType(resources.GetObject("pnlTypeLeftUp.BackgroundImage"), System.Drawing.Image)
        Me.pnlTypeLeftUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTypeLeftUp.ForeColor = System.Drawing.Color.White
        Me.pnlTypeLeftUp.Location = New System.Drawing.Point(500, 24)
        Me.pnlTypeLeftUp.Name = "pnlTypeLeftUp"
        Me.pnlTypeLeftUp.Size = New System.Drawing.Size(57, 62)
        Me.pnlTypeLeftUp.TabIndex = 74
        '
        'pnlTypeRight
        '
        Me.pnlTypeRight.BackColor = System.Drawing.Color.Transparent
        Me.pnlTypeRight.BackgroundImage = CType(resources.GetObject("pnlTypeRight.BackgroundImage"), System.Drawing.Image)
        Me.pnlTypeRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTypeRight.ForeColor = System.Drawing.Color.White
        Me.pnlTypeRight.Location = New System.Drawing.Point(500, 24)
        Me.pnlTypeRight.Name = "pnlTypeRight"
        Me.pnlTypeRight.Size = New System.Drawing.Size(57, 62)
        Me.pnlTypeRight.TabIndex = 73
        '
        'lblDescript_1
        '
        Me.lblDescript_1.AutoSize = True
        Me.lblDescript_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescript_1.ForeColor = System.Drawing.Color.White
        Me.lblDescript_1.Location = New System.Drawing.Point(10, 16)
        Me.lblDescript_1.Name = "lblDescript_1"
        Me.lblDescript_1.Size = New System.Drawing.Size(162, 14)
        Me.lblDescript_1.TabIndex = 93
        Me.lblDescript_1.Text = "MTI: Moving Target Indicator"
        '
        'lblDescript_2
        '
        Me.lblDescript_2.AutoSize = True
        Me.lblDescript_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescript_2.ForeColor = System.Drawing.Color.White
        Me.lblDescript_2.Location = New System.Drawing.Point(10, 35)
        Me.lblDescript_2.Name = "lblDescript_2"
        Me.lblDescript_2.Size = New System.Drawing.Size(103, 14)
        Me.lblDescript_2.TabIndex = 94
        Me.lblDescript_2.Text = "EW: Early Warning"
        '
        'pnlTypeRightUp
        '
        Me.pnlTypeRightUp.BackColor = System.Drawing.Color.Transparent
        Me.pnlTypeRightUp.BackgroundImage = CType(resources.GetObject("pnlTypeRightUp.BackgroundImage"), System.Drawing.Image)
        Me.pnlTypeRightUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTypeRightUp.ForeColor = System.Drawing.Color.White
        Me.pnlTypeRightUp.Location = New System.Drawing.Point(500, 24)
        Me.pnlTypeRightUp.Name = "pnlTypeRightUp"
        Me.pnlTypeRightUp.Size = New System.Drawing.Size(57, 62)
        Me.pnlTypeRightUp.TabIndex = 79
        '
        'lblDescript_3
        '
        Me.lblDescript_3.AutoSize = True
        Me.lblDescript_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescript_3.ForeColor = System.Drawing.Color.White
        Me.lblDescript_3.Location = New System.Drawing.Point(10, 54)
        Me.lblDescript_3.Name = "lblDescript_3"
        Me.lblDescript_3.Size = New System.Drawing.Size(187, 14)
        Me.lblDescript_3.TabIndex = 95
        Me.lblDescript_3.Text = "CGI: Ground Controlled Intercept"
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlInfo.Controls.Add(Me.lblLineVal26)
        Me.pnlInfo.Controls.Add(Me.lblLine26)
        Me.pnlInfo.Controls.Add(Me.grpMissileClassification)
        Me.pnlInfo.Controls.Add(Me.picRwrFireCont)
        Me.pnlInfo.Controls.Add(Me.picRwrAcq)
        Me.pnlInfo.Controls.Add(Me.lblFc)
        Me.pnlInfo.Controls.Add(Me.btnPlayFc)
        Me.pnlInfo.Controls.Add(Me.grpRadars)
        Me.pnlInfo.Controls.Add(Me.lblLineVal25)
        Me.pnlInfo.Controls.Add(Me.lblLine25)
        Me.pnlInfo.Controls.Add(Me.lblLineVal24)
        Me.pnlInfo.Controls.Add(Me.lblLine24)
        Me.pnlInfo.Controls.Add(Me.lblLineVal23)
        Me.pnlInfo.Controls.Add(Me.lblLine23)
        Me.pnlInfo.Controls.Add(Me.lblLineVal22)
        Me.pnlInfo.Controls.Add(Me.lblLine22)
        Me.pnlInfo.Controls.Add(Me.lblLineVal21)
        Me.pnlInfo.Controls.Add(Me.lblLine21)
        Me.pnlInfo.Controls.Add(Me.lblLineVal20)
        Me.pnlInfo.Controls.Add(Me.lblLine20)
        Me.pnlInfo.Controls.Add(Me.lblLineVal19)
        Me.pnlInfo.Controls.Add(Me.lblLine19)
        Me.pnlInfo.Controls.Add(Me.lblLineVal18)
        Me.pnlInfo.Controls.Add(Me.lblLine18)
        Me.pnlInfo.Controls.Add(Me.lblLineVal17)
        Me.pnlInfo.Controls.Add(Me.lblLine17)
        Me.pnlInfo.Controls.Add(Me.lblLineVal16)
        Me.pnlInfo.Controls.Add(Me.lblLine16)
        Me.pnlInfo.Controls.Add(Me.lblAcq)
        Me.pnlInfo.Controls.Add(Me.lblSearch)
        Me.pnlInfo.Controls.Add(Me.btnPlayAcq)
        Me.pnlInfo.Controls.Add(Me.btnPlay)
        Me.pnlInfo.Controls.Add(Me.lblLineVal8)
        Me.pnlInfo.Controls.Add(Me.lblLineVal7)
        Me.pnlInfo.Controls.Add(Me.lblLine8)
        Me.pnlInfo.Controls.Add(Me.lblLine7)
        Me.pnlInfo.Controls.Add(Me.lblLineVal10)
        Me.pnlInfo.Controls.Add(Me.lblLine10)
        Me.pnlInfo.Controls.Add(Me.lblLineVal15)
        Me.pnlInfo.Controls.Add(Me.lblLineVal14)
        Me.pnlInfo.Controls.Add(Me.lblLineVal13)
        Me.pnlInfo.Controls.Add(Me.lblLine15)
        Me.pnlInfo.Controls.Add(Me.lblLine14)
        Me.pnlInfo.Controls.Add(Me.lblLine13)
        Me.pnlInfo.Controls.Add(Me.lblLineVal12)
        Me.pnlInfo.Controls.Add(Me.lblLine12)
        Me.pnlInfo.Controls.Add(Me.lblLineVal1)
        Me.pnlInfo.Controls.Add(Me.lblLine1)
        Me.pnlInfo.Controls.Add(Me.lblLineVal11)
        Me.pnlInfo.Controls.Add(Me.lblLineVal9)
        Me.pnlInfo.Controls.Add(Me.lblLineVal6)
        Me.pnlInfo.Controls.Add(Me.lblLineVal5)
        Me.pnlInfo.Controls.Add(Me.lblLineVal4)
        Me.pnlInfo.Controls.Add(Me.lblLineVal3)
        Me.pnlInfo.Controls.Add(Me.lblLineVal2)
        Me.pnlInfo.Controls.Add(Me.lblCodeVal)
        Me.pnlInfo.Controls.Add(Me.picRwr)
        Me.pnlInfo.Controls.Add(Me.lblRWR)
        Me.pnlInfo.Controls.Add(Me.lblLine11)
        Me.pnlInfo.Controls.Add(Me.lblLine9)
        Me.pnlInfo.Controls.Add(Me.lblLine6)
        Me.pnlInfo.Controls.Add(Me.lblLine5)
        Me.pnlInfo.Controls.Add(Me.lblLine4)
        Me.pnlInfo.Controls.Add(Me.lblLine3)
        Me.pnlInfo.Controls.Add(Me.lblLine2)
        Me.pnlInfo.Controls.Add(Me.grpInfo)
        Me.pnlInfo.Location = New System.Drawing.Point(278, 120)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(720, 555)
        Me.pnlInfo.TabIndex = 63
        '
        'lblLineVal26
        '
        Me.lblLineVal26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal26.ForeColor = System.Drawing.Color.White
        Me.lblLineVal26.Location = New System.Drawing.Point(110, 507)
        Me.lblLineVal26.Name = "lblLineVal26"
        Me.lblLineVal26.Size = New System.Drawing.Size(575, 14)
        Me.lblLineVal26.TabIndex = 105
        Me.lblLineVal26.Text = "LineVal26"
        '
        'lblLine26
        '
        Me.lblLine26.AutoSize = True
        Me.lblLine26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine26.ForeColor = System.Drawing.Color.White
        Me.lblLine26.Location = New System.Drawing.Point(15, 507)
        Me.lblLine26.Name = "lblLine26"
        Me.lblLine26.Size = New System.Drawing.Size(39, 14)
        Me.lblLine26.TabIndex = 104
        Me.lblLine26.Text = "Line26"
        '
        'grpMissileClassification
        '
        Me.grpMissileClassification.Controls.Add(Me.lblMissileClassificationTargetEnvironmentType1)
        Me.grpMissileClassification.Controls.Add(Me.lblMissileClassificationTargetEnvironment1)
        Me.grpMissileClassification.Controls.Add(Me.lblMissileClassificationLaunchEnvironment1)
        Me.grpMissileClassification.Controls.Add(Me.lblMissileClassificationTargetEnvironmentType)
        Me.grpMissileClassification.Controls.Add(Me.lblMissileClassificationTargetEnvironment)
        Me.grpMissileClassification.Controls.Add(Me.lblMissileClassificationLaunchEnvironment)
        Me.grpMissileClassification.Controls.Add(Me.lblMissileClassification)
        Me.grpMissileClassification.ForeColor = System.Drawing.Color.White
        Me.grpMissileClassification.Location = New System.Drawing.Point(15, 11)
        Me.grpMissileClassification.Name = "grpMissileClassification"
        Me.grpMissileClassification.Size = New System.Drawing.Size(433, 440)
        Me.grpMissileClassification.TabIndex = 103
        Me.grpMissileClassification.TabStop = False
        Me.grpMissileClassification.Text = "Missile Classification"
        '
        'lblMissileClassificationTargetEnvironmentType1
        '
        Me.lblMissileClassificationTargetEnvironmentType1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMissileClassificationTargetEnvironmentType1.Location = New System.Drawing.Point(18, 384)
        Me.lblMissileClassificationTargetEnvironmentType1.Name = "lblMissileClassificationTargetEnvironmentType1"
        Me.lblMissileClassificationTargetEnvironmentType1.Size = New System.Drawing.Size(401, 40)
        Me.lblMissileClassificationTargetEnvironmentType1.TabIndex = 6
        '
        'lblMissileClassificationTargetEnvironment1
        '
        Me.lblMissileClassificationTargetEnvironment1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMissileClassificationTargetEnvironment1.Location = New System.Drawing.Point(18, 244)
        Me.lblMissileClassificationTargetEnvironment1.Name = "lblMissileClassificationTargetEnvironment1"
        Me.lblMissileClassificationTargetEnvironment1.Size = New System.Drawing.Size(401, 108)
        Me.lblMissileClassificationTargetEnvironment1.TabIndex = 5
        '
        'lblMissileClassificationLaunchEnvironment1
        '
        Me.lblMissileClassificationLaunchEnvironment1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMissileClassificationLaunchEnvironment1.Location = New System.Drawing.Point(18, 70)
        Me.lblMissileClassificationLaunchEnvironment1.Name = "lblMissileClassificationLaunchEnvironment1"
        Me.lblMissileClassificationLaunchEnvironment1.Size = New System.Drawing.Size(401, 146)
        Me.lblMissileClassificationLaunchEnvironment1.TabIndex = 4
        '
        'lblMissileClassificationTargetEnvironmentType
        '
        Me.lblMissileClassificationTargetEnvironmentType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissileClassificationTargetEnvironmentType.Location = New System.Drawing.Point(18, 364)
        Me.lblMissileClassificationTargetEnvironmentType.Name = "lblMissileClassificationTargetEnvironmentType"
        Me.lblMissileClassificationTargetEnvironmentType.Size = New System.Drawing.Size(155, 16)
        Me.lblMissileClassificationTargetEnvironmentType.TabIndex = 3
        Me.lblMissileClassificationTargetEnvironmentType.Text = "Type"
        '
        'lblMissileClassificationTargetEnvironment
        '
        Me.lblMissileClassificationTargetEnvironment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissileClassificationTargetEnvironment.Location = New System.Drawing.Point(18, 225)
        Me.lblMissileClassificationTargetEnvironment.Name = "lblMissileClassificationTargetEnvironment"
        Me.lblMissileClassificationTargetEnvironment.Size = New System.Drawing.Size(155, 16)
        Me.lblMissileClassificationTargetEnvironment.TabIndex = 2
        Me.lblMissileClassificationTargetEnvironment.Text = "Target Environment"
        '
        'lblMissileClassificationLaunchEnvironment
        '
        Me.lblMissileClassificationLaunchEnvironment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissileClassificationLaunchEnvironment.Location = New System.Drawing.Point(18, 50)
        Me.lblMissileClassificationLaunchEnvironment.Name = "lblMissileClassificationLaunchEnvironment"
        Me.lblMissileClassificationLaunchEnvironment.Size = New System.Drawing.Size(155, 16)
        Me.lblMissileClassificationLaunchEnvironment.TabIndex = 1
        Me.lblMissileClassificationLaunchEnvironment.Text = "Launch Environment"
        '
        'lblMissileClassification
        '
        Me.lblMissileClassification.Location = New System.Drawing.Point(18, 16)
        Me.lblMissileClassification.Name = "lblMissileClassification"
        Me.lblMissileClassification.Size = New System.Drawing.Size(401, 31)
        Me.lblMissileClassification.TabIndex = 0
        Me.lblMissileClassification.Text = "(1) launch environment, (2) target environment (or mission), and (3) type of vehi" & _
    "cle.  For Example AIM-120 or AGM-65"
        '
        'picRwrFireCont
        '
        Me.picRwrFireCont.BackColor = System.Drawing.Color.Black
        Me.picRwrFireCont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picRwrFireCont.Location = New System.Drawing.Point(643, 361)
        Me.picRwrFireCont.Name = "picRwrFireCont"
        Me.picRwrFireCont.Size = New System.Drawing.Size(56, 69)
        Me.picRwrFireCont.TabIndex = 102
        Me.picRwrFireCont.TabStop = False
        '
        'picRwrAcq
        '
        Me.picRwrAcq.BackColor = System.Drawing.Color.Black
        Me.picRwrAcq.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picRwrAcq.Location = New System.Drawing.Point(643, 286)
        Me.picRwrAcq.Name = "picRwrAcq"
        Me.picRwrAcq.Size = New System.Drawing.Size(56, 69)
        Me.picRwrAcq.TabIndex = 101
        Me.picRwrAcq.TabStop = False
        '
        'lblFc
        '
        Me.lblFc.AutoSize = True
        Me.lblFc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFc.ForeColor = System.Drawing.Color.White
        Me.lblFc.Location = New System.Drawing.Point(592, 370)
        Me.lblFc.Name = "lblFc"
        Me.lblFc.Size = New System.Drawing.Size(50, 14)
        Me.lblFc.TabIndex = 99
        Me.lblFc.Text = "Fire Cont"
        '
        'btnPlayFc
        '
        Me.btnPlayFc.BackColor = System.Drawing.Color.Silver
        Me.btnPlayFc.Image = CType(resources.GetObject("btnPlayFc.Image"), System.Drawing.Image)
        Me.btnPlayFc.Location = New System.Drawing.Point(611, 387)
        Me.btnPlayFc.Name = "btnPlayFc"
        Me.btnPlayFc.Size = New System.Drawing.Size(26, 27)
        Me.btnPlayFc.TabIndex = 98
        Me.btnPlayFc.UseVisualStyleBackColor = False
        '
        'grpRadars
        '
        Me.grpRadars.Controls.Add(Me.lblSearchRadarVal)
        Me.grpRadars.Controls.Add(Me.lblSearchRadar)
        Me.grpRadars.Controls.Add(Me.lblIffVal)
        Me.grpRadars.Controls.Add(Me.lblHeightFinderVal)
        Me.grpRadars.Controls.Add(Me.lblFireContRadarVal)
        Me.grpRadars.Controls.Add(Me.lblAcquisitionRadarVal)
        Me.grpRadars.Controls.Add(Me.lblIff)
        Me.grpRadars.Controls.Add(Me.lblHeightFinder)
        Me.grpRadars.Controls.Add(Me.lblFireContRadar)
        Me.grpRadars.Controls.Add(Me.lblAcquisitionRadar)
        Me.grpRadars.ForeColor = System.Drawing.Color.White
        Me.grpRadars.Location = New System.Drawing.Point(384, 53)
        Me.grpRadars.Name = "grpRadars"
        Me.grpRadars.Size = New System.Drawing.Size(320, 122)
        Me.grpRadars.TabIndex = 97
        Me.grpRadars.TabStop = False
        Me.grpRadars.Text = "Radars"
        '
        'lblSearchRadarVal
        '
        Me.lblSearchRadarVal.AutoSize = True
        Me.lblSearchRadarVal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchRadarVal.ForeColor = System.Drawing.Color.White
        Me.lblSearchRadarVal.Location = New System.Drawing.Point(94, 20)
        Me.lblSearchRadarVal.Name = "lblSearchRadarVal"
        Me.lblSearchRadarVal.Size = New System.Drawing.Size(105, 14)
        Me.lblSearchRadarVal.TabIndex = 63
        Me.lblSearchRadarVal.Text = "lblSearchRadarVal"
        '
        'lblSearchRadar
        '
        Me.lblSearchRadar.AutoSize = True
        Me.lblSearchRadar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchRadar.ForeColor = System.Drawing.Color.White
        Me.lblSearchRadar.Location = New System.Drawing.Point(18, 20)
        Me.lblSearchRadar.Name = "lblSearchRadar"
        Me.lblSearchRadar.Size = New System.Drawing.Size(74, 14)
        Me.lblSearchRadar.TabIndex = 62
        Me.lblSearchRadar.Text = "Early Warning"
        '
        'lblIffVal
        '
        Me.lblIffVal.AutoSize = True
        Me.lblIffVal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIffVal.ForeColor = System.Drawing.Color.White
        Me.lblIffVal.Location = New System.Drawing.Point(94, 100)
        Me.lblIffVal.Name = "lblIffVal"
        Me.lblIffVal.Size = New System.Drawing.Size(47, 14)
        Me.lblIffVal.TabIndex = 61
        Me.lblIffVal.Text = "lblIffVal"
        '
        'lblHeightFinderVal
        '
        Me.lblHeightFinderVal.AutoSize = True
        Me.lblHeightFinderVal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeightFinderVal.ForeColor = System.Drawing.Color.White
        Me.lblHeightFinderVal.Location = New System.Drawing.Point(94, 80)
        Me.lblHeightFinderVal.Name = "lblHeightFinderVal"
        Me.lblHeightFinderVal.Size = New System.Drawing.Size(106, 14)
        Me.lblHeightFinderVal.TabIndex = 60
        Me.lblHeightFinderVal.Text = "lblHeightFinderVal"
        '
        'lblFireContRadarVal
        '
        Me.lblFireContRadarVal.AutoSize = True
        Me.lblFireContRadarVal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFireContRadarVal.ForeColor = System.Drawing.Color.White
        Me.lblFireContRadarVal.Location = New System.Drawing.Point(94, 60)
        Me.lblFireContRadarVal.Name = "lblFireContRadarVal"
        Me.lblFireContRadarVal.Size = New System.Drawing.Size(114, 14)
        Me.lblFireContRadarVal.TabIndex = 59
        Me.lblFireContRadarVal.Text = "lblFireContRadarVal"
        '
        'lblAcquisitionRadarVal
        '
        Me.lblAcquisitionRadarVal.AutoSize = True
        Me.lblAcquisitionRadarVal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcquisitionRadarVal.ForeColor = System.Drawing.Color.White
        Me.lblAcquisitionRadarVal.Location = New System.Drawing.Point(94, 40)
        Me.lblAcquisitionRadarVal.Name = "lblAcquisitionRadarVal"
        Me.lblAcquisitionRadarVal.Size = New System.Drawing.Size(129, 14)
        Me.lblAcquisitionRadarVal.TabIndex = 58
        Me.lblAcquisitionRadarVal.Text = "lblAcquisitionRadarVal"
        '
        'lblIff
        '
        Me.lblIff.AutoSize = True
        Me.lblIff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIff.ForeColor = System.Drawing.Color.White
        Me.lblIff.Location = New System.Drawing.Point(18, 100)
        Me.lblIff.Name = "lblIff"
        Me.lblIff.Size = New System.Drawing.Size(21, 14)
        Me.lblIff.TabIndex = 57
        Me.lblIff.Text = "IFF"
        '
        'lblHeightFinder
        '
        Me.lblHeightFinder.AutoSize = True
        Me.lblHeightFinder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeightFinder.ForeColor = System.Drawing.Color.White
        Me.lblHeightFinder.Location = New System.Drawing.Point(18, 80)
        Me.lblHeightFinder.Name = "lblHeightFinder"
        Me.lblHeightFinder.Size = New System.Drawing.Size(70, 14)
        Me.lblHeightFinder.TabIndex = 56
        Me.lblHeightFinder.Text = "Height Finder"
        '
        'lblFireContRadar
        '
        Me.lblFireContRadar.AutoSize = True
        Me.lblFireContRadar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFireContRadar.ForeColor = System.Drawing.Color.White
        Me.lblFireContRadar.Location = New System.Drawing.Point(18, 60)
        Me.lblFireContRadar.Name = "lblFireContRadar"
        Me.lblFireContRadar.Size = New System.Drawing.Size(62, 14)
        Me.lblFireContRadar.TabIndex = 55
        Me.lblFireContRadar.Text = "Fire Control"
        '
        'lblAcquisitionRadar
        '
        Me.lblAcquisitionRadar.AutoSize = True
        Me.lblAcquisitionRadar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcquisitionRadar.ForeColor = System.Drawing.Color.White
        Me.lblAcquisitionRadar.Location = New System.Drawing.Point(18, 40)
        Me.lblAcquisitionRadar.Name = "lblAcquisitionRadar"
        Me.lblAcquisitionRadar.Size = New System.Drawing.Size(60, 14)
        Me.lblAcquisitionRadar.TabIndex = 54
        Me.lblAcquisitionRadar.Text = "Acquisition"
        '
        'lblLine24
        '
        Me.lblLine24.AutoSize = True
        Me.lblLine24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine24.ForeColor = System.Drawing.Color.White
        Me.lblLine24.Location = New System.Drawing.Point(14, 468)
        Me.lblLine24.Name = "lblLine24"
        Me.lblLine24.Size = New System.Drawing.Size(39, 14)
        Me.lblLine24.TabIndex = 89
        Me.lblLine24.Text = "Line24"
        '
        'lblLineVal23
        '
        Me.lblLineVal23.AutoSize = True
        Me.lblLineVal23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal23.ForeColor = System.Drawing.Color.White
        Me.lblLineVal23.Location = New System.Drawing.Point(109, 449)
        Me.lblLineVal23.Name = "lblLineVal23"
        Me.lblLineVal23.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal23.TabIndex = 88
        Me.lblLineVal23.Text = "LineVal23"
        '
        'lblLine23
        '
        Me.lblLine23.AutoSize = True
        Me.lblLine23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine23.ForeColor = System.Drawing.Color.White
        Me.lblLine23.Location = New System.Drawing.Point(14, 449)
        Me.lblLine23.Name = "lblLine23"
        Me.lblLine23.Size = New System.Drawing.Size(39, 14)
        Me.lblLine23.TabIndex = 87
        Me.lblLine23.Text = "Line23"
        '
        'lblLineVal22
        '
        Me.lblLineVal22.AutoSize = True
        Me.lblLineVal22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal22.ForeColor = System.Drawing.Color.White
        Me.lblLineVal22.Location = New System.Drawing.Point(109, 430)
        Me.lblLineVal22.Name = "lblLineVal22"
        Me.lblLineVal22.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal22.TabIndex = 86
        Me.lblLineVal22.Text = "LineVal22"
        '
        'lblLine22
        '
        Me.lblLine22.AutoSize = True
        Me.lblLine22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine22.ForeColor = System.Drawing.Color.White
        Me.lblLine22.Location = New System.Drawing.Point(14, 430)
        Me.lblLine22.Name = "lblLine22"
        Me.lblLine22.Size = New System.Drawing.Size(39, 14)
        Me.lblLine22.TabIndex = 85
        Me.lblLine22.Text = "Line22"
        '
        'lblLineVal21
        '
        Me.lblLineVal21.AutoSize = True
        Me.lblLineVal21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal21.ForeColor = System.Drawing.Color.White
        Me.lblLineVal21.Location = New System.Drawing.Point(110, 411)
        Me.lblLineVal21.Name = "lblLineVal21"
        Me.lblLineVal21.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal21.TabIndex = 84
        Me.lblLineVal21.Text = "LineVal21"
        '
        'lblLine21
        '
        Me.lblLine21.AutoSize = True
        Me.lblLine21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine21.ForeColor = System.Drawing.Color.White
        Me.lblLine21.Location = New System.Drawing.Point(15, 411)
        Me.lblLine21.Name = "lblLine21"
        Me.lblLine21.Size = New System.Drawing.Size(39, 14)
        Me.lblLine21.TabIndex = 83
        Me.lblLine21.Text = "Line21"
        '
        'lblLineVal20
        '
        Me.lblLineVal20.AutoSize = True
        Me.lblLineVal20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal20.ForeColor = System.Drawing.Color.White
        Me.lblLineVal20.Location = New System.Drawing.Point(110, 392)
        Me.lblLineVal20.Name = "lblLineVal20"
        Me.lblLineVal20.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal20.TabIndex = 82
        Me.lblLineVal20.Text = "LineVal20"
        '
        'lblLine20
        '
        Me.lblLine20.AutoSize = True
        Me.lblLine20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine20.ForeColor = System.Drawing.Color.White
        Me.lblLine20.Location = New System.Drawing.Point(15, 392)
        Me.lblLine20.Name = "lblLine20"
        Me.lblLine20.Size = New System.Drawing.Size(39, 14)
        Me.lblLine20.TabIndex = 81
        Me.lblLine20.Text = "Line20"
        '
        'lblLineVal19
        '
        Me.lblLineVal19.AutoSize = True
        Me.lblLineVal19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal19.ForeColor = System.Drawing.Color.White
        Me.lblLineVal19.Location = New System.Drawing.Point(110, 373)
        Me.lblLineVal19.Name = "lblLineVal19"
        Me.lblLineVal19.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal19.TabIndex = 80
        Me.lblLineVal19.Text = "LineVal19"
        '
        'lblLine19
        '
        Me.lblLine19.AutoSize = True
        Me.lblLine19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine19.ForeColor = System.Drawing.Color.White
        Me.lblLine19.Location = New System.Drawing.Point(15, 373)
        Me.lblLine19.Name = "lblLine19"
        Me.lblLine19.Size = New System.Drawing.Size(39, 14)
        Me.lblLine19.TabIndex = 79
        Me.lblLine19.Text = "Line19"
        '
        'lblLineVal18
        '
        Me.lblLineVal18.AutoSize = True
        Me.lblLineVal18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal18.ForeColor = System.Drawing.Color.White
        Me.lblLineVal18.Location = New System.Drawing.Point(109, 353)
        Me.lblLineVal18.Name = "lblLineVal18"
        Me.lblLineVal18.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal18.TabIndex = 78
        Me.lblLineVal18.Text = "LineVal18"
        '
        'lblLine18
        '
        Me.lblLine18.AutoSize = True
        Me.lblLine18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine18.ForeColor = System.Drawing.Color.White
        Me.lblLine18.Location = New System.Drawing.Point(14, 353)
        Me.lblLine18.Name = "lblLine18"
        Me.lblLine18.Size = New System.Drawing.Size(39, 14)
        Me.lblLine18.TabIndex = 77
        Me.lblLine18.Text = "Line18"
        '
        'lblLineVal17
        '
        Me.lblLineVal17.AutoSize = True
        Me.lblLineVal17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal17.ForeColor = System.Drawing.Color.White
        Me.lblLineVal17.Location = New System.Drawing.Point(110, 333)
        Me.lblLineVal17.Name = "lblLineVal17"
        Me.lblLineVal17.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal17.TabIndex = 76
        Me.lblLineVal17.Text = "LineVal17"
        '
        'lblLine17
        '
        Me.lblLine17.AutoSize = True
        Me.lblLine17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine17.ForeColor = System.Drawing.Color.White
        Me.lblLine17.Location = New System.Drawing.Point(15, 333)
        Me.lblLine17.Name = "lblLine17"
        Me.lblLine17.Size = New System.Drawing.Size(39, 14)
        Me.lblLine17.TabIndex = 75
        Me.lblLine17.Text = "Line17"
        '
        'lblLineVal16
        '
        Me.lblLineVal16.AutoSize = True
        Me.lblLineVal16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal16.ForeColor = System.Drawing.Color.White
        Me.lblLineVal16.Location = New System.Drawing.Point(110, 313)
        Me.lblLineVal16.Name = "lblLineVal16"
        Me.lblLineVal16.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal16.TabIndex = 74
        Me.lblLineVal16.Text = "LineVal16"
        '
        'lblLine16
        '
        Me.lblLine16.AutoSize = True
        Me.lblLine16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine16.ForeColor = System.Drawing.Color.White
        Me.lblLine16.Location = New System.Drawing.Point(15, 313)
        Me.lblLine16.Name = "lblLine16"
        Me.lblLine16.Size = New System.Drawing.Size(39, 14)
        Me.lblLine16.TabIndex = 73
        Me.lblLine16.Text = "Line16"
        '
        'lblAcq
        '
        Me.lblAcq.AutoSize = True
        Me.lblAcq.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcq.ForeColor = System.Drawing.Color.White
        Me.lblAcq.Location = New System.Drawing.Point(610, 297)
        Me.lblAcq.Name = "lblAcq"
        Me.lblAcq.Size = New System.Drawing.Size(27, 14)
        Me.lblAcq.TabIndex = 72
        Me.lblAcq.Text = "Acq"
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.ForeColor = System.Drawing.Color.White
        Me.lblSearch.Location = New System.Drawing.Point(612, 222)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(23, 14)
        Me.lblSearch.TabIndex = 71
        Me.lblSearch.Text = "EW"
        '
        'btnPlayAcq
        '
        Me.btnPlayAcq.BackColor = System.Drawing.Color.Silver
        Me.btnPlayAcq.Image = CType(resources.GetObject("btnPlayAcq.Image"), System.Drawing.Image)
        Me.btnPlayAcq.Location = New System.Drawing.Point(611, 314)
        Me.btnPlayAcq.Name = "btnPlayAcq"
        Me.btnPlayAcq.Size = New System.Drawing.Size(26, 27)
        Me.btnPlayAcq.TabIndex = 70
        Me.btnPlayAcq.UseVisualStyleBackColor = False
        '
        'btnPlay
        '
        Me.btnPlay.BackColor = System.Drawing.Color.Silver
        Me.btnPlay.Image = CType(resources.GetObject("btnPlay.Image"), System.Drawing.Image)
        Me.btnPlay.Location = New System.Drawing.Point(611, 239)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(26, 27)
        Me.btnPlay.TabIndex = 69
        Me.btnPlay.UseVisualStyleBackColor = False
        '
        'lblLineVal8
        '
        Me.lblLineVal8.AutoSize = True
        Me.lblLineVal8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal8.ForeColor = System.Drawing.Color.White
        Me.lblLineVal8.Location = New System.Drawing.Point(109, 154)
        Me.lblLineVal8.Name = "lblLineVal8"
        Me.lblLineVal8.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal8.TabIndex = 67
        Me.lblLineVal8.Text = "LineVal8"
        '
        'lblLineVal7
        '
        Me.lblLineVal7.AutoSize = True
        Me.lblLineVal7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal7.ForeColor = System.Drawing.Color.White
        Me.lblLineVal7.Location = New System.Drawing.Point(109, 133)
        Me.lblLineVal7.Name = "lblLineVal7"
        Me.lblLineVal7.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal7.TabIndex = 66
        Me.lblLineVal7.Text = "LineVal7"
        '
        'lblLine8
        '
        Me.lblLine8.AutoSize = True
        Me.lblLine8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine8.ForeColor = System.Drawing.Color.White
        Me.lblLine8.Location = New System.Drawing.Point(14, 154)
        Me.lblLine8.Name = "lblLine8"
        Me.lblLine8.Size = New System.Drawing.Size(33, 14)
        Me.lblLine8.TabIndex = 65
        Me.lblLine8.Text = "Line8"
        '
        'lblLine7
        '
        Me.lblLine7.AutoSize = True
        Me.lblLine7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine7.ForeColor = System.Drawing.Color.White
        Me.lblLine7.Location = New System.Drawing.Point(14, 133)
        Me.lblLine7.Name = "lblLine7"
        Me.lblLine7.Size = New System.Drawing.Size(33, 14)
        Me.lblLine7.TabIndex = 64
        Me.lblLine7.Text = "Line7"
        '
        'lblLineVal10
        '
        Me.lblLineVal10.AutoSize = True
        Me.lblLineVal10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal10.ForeColor = System.Drawing.Color.White
        Me.lblLineVal10.Location = New System.Drawing.Point(109, 194)
        Me.lblLineVal10.Name = "lblLineVal10"
        Me.lblLineVal10.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal10.TabIndex = 63
        Me.lblLineVal10.Text = "LineVal10"
        '
        'lblLine10
        '
        Me.lblLine10.AutoSize = True
        Me.lblLine10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine10.ForeColor = System.Drawing.Color.White
        Me.lblLine10.Location = New System.Drawing.Point(14, 194)
        Me.lblLine10.Name = "lblLine10"
        Me.lblLine10.Size = New System.Drawing.Size(39, 14)
        Me.lblLine10.TabIndex = 62
        Me.lblLine10.Text = "Line10"
        '
        'lblLineVal15
        '
        Me.lblLineVal15.AutoSize = True
        Me.lblLineVal15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal15.ForeColor = System.Drawing.Color.White
        Me.lblLineVal15.Location = New System.Drawing.Point(109, 293)
        Me.lblLineVal15.Name = "lblLineVal15"
        Me.lblLineVal15.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal15.TabIndex = 61
        Me.lblLineVal15.Text = "LineVal15"
        '
        'lblLineVal14
        '
        Me.lblLineVal14.AutoSize = True
        Me.lblLineVal14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal14.ForeColor = System.Drawing.Color.White
        Me.lblLineVal14.Location = New System.Drawing.Point(109, 273)
        Me.lblLineVal14.Name = "lblLineVal14"
        Me.lblLineVal14.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal14.TabIndex = 60
        Me.lblLineVal14.Text = "LineVal14"
        '
        'lblLineVal13
        '
        Me.lblLineVal13.AutoSize = True
        Me.lblLineVal13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal13.ForeColor = System.Drawing.Color.White
        Me.lblLineVal13.Location = New System.Drawing.Point(109, 253)
        Me.lblLineVal13.Name = "lblLineVal13"
        Me.lblLineVal13.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal13.TabIndex = 59
        Me.lblLineVal13.Text = "LineVal13"
        '
        'lblLine15
        '
        Me.lblLine15.AutoSize = True
        Me.lblLine15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine15.ForeColor = System.Drawing.Color.White
        Me.lblLine15.Location = New System.Drawing.Point(14, 293)
        Me.lblLine15.Name = "lblLine15"
        Me.lblLine15.Size = New System.Drawing.Size(39, 14)
        Me.lblLine15.TabIndex = 58
        Me.lblLine15.Text = "Line15"
        '
        'lblLine14
        '
        Me.lblLine14.AutoSize = True
        Me.lblLine14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine14.ForeColor = System.Drawing.Color.White
        Me.lblLine14.Location = New System.Drawing.Point(14, 273)
        Me.lblLine14.Name = "lblLine14"
        Me.lblLine14.Size = New System.Drawing.Size(39, 14)
        Me.lblLine14.TabIndex = 57
        Me.lblLine14.Text = "Line14"
        '
        'lblLine13
        '
        Me.lblLine13.AutoSize = True
        Me.lblLine13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine13.ForeColor = System.Drawing.Color.White
        Me.lblLine13.Location = New System.Drawing.Point(14, 253)
        Me.lblLine13.Name = "lblLine13"
        Me.lblLine13.Size = New System.Drawing.Size(39, 14)
        Me.lblLine13.TabIndex = 56
        Me.lblLine13.Text = "Line13"
        '
        'lblLineVal12
        '
        Me.lblLineVal12.AutoSize = True
        Me.lblLineVal12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal12.ForeColor = System.Drawing.Color.White
        Me.lblLineVal12.Location = New System.Drawing.Point(109, 233)
        Me.lblLineVal12.Name = "lblLineVal12"
        Me.lblLineVal12.Size = New System.Drawing.Size(59, 14)
        Me.lblLineVal12.TabIndex = 55
        Me.lblLineVal12.Text = "LineVal12"
        '
        'lblLine12
        '
        Me.lblLine12.AutoSize = True
        Me.lblLine12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine12.ForeColor = System.Drawing.Color.White
        Me.lblLine12.Location = New System.Drawing.Point(14, 233)
        Me.lblLine12.Name = "lblLine12"
        Me.lblLine12.Size = New System.Drawing.Size(39, 14)
        Me.lblLine12.TabIndex = 54
        Me.lblLine12.Text = "Line12"
        '
        'lblLineVal1
        '
        Me.lblLineVal1.AutoSize = True
        Me.lblLineVal1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal1.ForeColor = System.Drawing.Color.White
        Me.lblLineVal1.Location = New System.Drawing.Point(109, 13)
        Me.lblLineVal1.Name = "lblLineVal1"
        Me.lblLineVal1.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal1.TabIndex = 53
        Me.lblLineVal1.Text = "LineVal1"
        '
        'lblLine1
        '
        Me.lblLine1.AutoSize = True
        Me.lblLine1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine1.ForeColor = System.Drawing.Color.White
        Me.lblLine1.Location = New System.Drawing.Point(14, 13)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(33, 14)
        Me.lblLine1.TabIndex = 52
        Me.lblLine1.Text = "Line1"
        '
        'lblLineVal11
        '
        Me.lblLineVal11.AutoSize = True
        Me.lblLineVal11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal11.ForeColor = System.Drawing.Color.White
        Me.lblLineVal11.Location = New System.Drawing.Point(109, 213)
        Me.lblLineVal11.Name = "lblLineVal11"
        Me.lblLineVal11.Size = New System.Drawing.Size(58, 14)
        Me.lblLineVal11.TabIndex = 51
        Me.lblLineVal11.Text = "LineVal11"
        '
        'lblLineVal9
        '
        Me.lblLineVal9.AutoSize = True
        Me.lblLineVal9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal9.ForeColor = System.Drawing.Color.White
        Me.lblLineVal9.Location = New System.Drawing.Point(109, 173)
        Me.lblLineVal9.Name = "lblLineVal9"
        Me.lblLineVal9.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal9.TabIndex = 50
        Me.lblLineVal9.Text = "LineVal9"
        '
        'lblLineVal6
        '
        Me.lblLineVal6.AutoSize = True
        Me.lblLineVal6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal6.ForeColor = System.Drawing.Color.White
        Me.lblLineVal6.Location = New System.Drawing.Point(109, 113)
        Me.lblLineVal6.Name = "lblLineVal6"
        Me.lblLineVal6.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal6.TabIndex = 49
        Me.lblLineVal6.Text = "LineVal6"
        '
        'lblLineVal5
        '
        Me.lblLineVal5.AutoSize = True
        Me.lblLineVal5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal5.ForeColor = System.Drawing.Color.White
        Me.lblLineVal5.Location = New System.Drawing.Point(109, 93)
        Me.lblLineVal5.Name = "lblLineVal5"
        Me.lblLineVal5.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal5.TabIndex = 48
        Me.lblLineVal5.Text = "LineVal5"
        '
        'lblLineVal4
        '
        Me.lblLineVal4.AutoSize = True
        Me.lblLineVal4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal4.ForeColor = System.Drawing.Color.White
        Me.lblLineVal4.Location = New System.Drawing.Point(109, 73)
        Me.lblLineVal4.Name = "lblLineVal4"
        Me.lblLineVal4.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal4.TabIndex = 47
        Me.lblLineVal4.Text = "LineVal4"
        '
        'lblLineVal3
        '
        Me.lblLineVal3.AutoSize = True
        Me.lblLineVal3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal3.ForeColor = System.Drawing.Color.White
        Me.lblLineVal3.Location = New System.Drawing.Point(109, 53)
        Me.lblLineVal3.Name = "lblLineVal3"
        Me.lblLineVal3.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal3.TabIndex = 46
        Me.lblLineVal3.Text = "LineVal3"
        '
        'lblLineVal2
        '
        Me.lblLineVal2.AutoSize = True
        Me.lblLineVal2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineVal2.ForeColor = System.Drawing.Color.White
        Me.lblLineVal2.Location = New System.Drawing.Point(109, 33)
        Me.lblLineVal2.Name = "lblLineVal2"
        Me.lblLineVal2.Size = New System.Drawing.Size(53, 14)
        Me.lblLineVal2.TabIndex = 45
        Me.lblLineVal2.Text = "LineVal2"
        '
        'lblCodeVal
        '
        Me.lblCodeVal.AutoSize = True
        Me.lblCodeVal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeVal.ForeColor = System.Drawing.Color.White
        Me.lblCodeVal.Location = New System.Drawing.Point(316, 17)
        Me.lblCodeVal.Name = "lblCodeVal"
        Me.lblCodeVal.Size = New System.Drawing.Size(50, 19)
        Me.lblCodeVal.TabIndex = 44
        Me.lblCodeVal.Text = "Code"
        '
        'picRwr
        '
        Me.picRwr.BackColor = System.Drawing.Color.Black
        Me.picRwr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picRwr.Location = New System.Drawing.Point(643, 211)
        Me.picRwr.Name = "picRwr"
        Me.picRwr.Size = New System.Drawing.Size(56, 69)
        Me.picRwr.TabIndex = 43
        Me.picRwr.TabStop = False
        '
        'lblRWR
        '
        Me.lblRWR.AutoSize = True
        Me.lblRWR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRWR.ForeColor = System.Drawing.Color.White
        Me.lblRWR.Location = New System.Drawing.Point(632, 195)
        Me.lblRWR.Name = "lblRWR"
        Me.lblRWR.Size = New System.Drawing.Size(75, 14)
        Me.lblRWR.TabIndex = 42
        Me.lblRWR.Text = "RWR Symbols"
        '
        'lblLine11
        '
        Me.lblLine11.AutoSize = True
        Me.lblLine11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine11.ForeColor = System.Drawing.Color.White
        Me.lblLine11.Location = New System.Drawing.Point(14, 213)
        Me.lblLine11.Name = "lblLine11"
        Me.lblLine11.Size = New System.Drawing.Size(38, 14)
        Me.lblLine11.TabIndex = 41
        Me.lblLine11.Text = "Line11"
        '
        'lblLine9
        '
        Me.lblLine9.AutoSize = True
        Me.lblLine9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine9.ForeColor = System.Drawing.Color.White
        Me.lblLine9.Location = New System.Drawing.Point(14, 173)
        Me.lblLine9.Name = "lblLine9"
        Me.lblLine9.Size = New System.Drawing.Size(33, 14)
        Me.lblLine9.TabIndex = 40
        Me.lblLine9.Text = "Line9"
        '
        'lblLine6
        '
        Me.lblLine6.AutoSize = True
        Me.lblLine6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine6.ForeColor = System.Drawing.Color.White
        Me.lblLine6.Location = New System.Drawing.Point(14, 113)
        Me.lblLine6.Name = "lblLine6"
        Me.lblLine6.Size = New System.Drawing.Size(33, 14)
        Me.lblLine6.TabIndex = 39
        Me.lblLine6.Text = "Line6"
        '
        'lblLine5
        '
        Me.lblLine5.AutoSize = True
        Me.lblLine5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine5.ForeColor = System.Drawing.Color.White
        Me.lblLine5.Location = New System.Drawing.Point(14, 93)
        Me.lblLine5.Name = "lblLine5"
        Me.lblLine5.Size = New System.Drawing.Size(33, 14)
        Me.lblLine5.TabIndex = 38
        Me.lblLine5.Text = "Line5"
        '
        'lblLine4
        '
        Me.lblLine4.AutoSize = True
        Me.lblLine4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine4.ForeColor = System.Drawing.Color.White
        Me.lblLine4.Location = New System.Drawing.Point(14, 73)
        Me.lblLine4.Name = "lblLine4"
        Me.lblLine4.Size = New System.Drawing.Size(33, 14)
        Me.lblLine4.TabIndex = 37
        Me.lblLine4.Text = "Line4"
        '
        'lblLine3
        '
        Me.lblLine3.AutoSize = True
        Me.lblLine3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine3.ForeColor = System.Drawing.Color.White
        Me.lblLine3.Location = New System.Drawing.Point(14, 53)
        Me.lblLine3.Name = "lblLine3"
        Me.lblLine3.Size = New System.Drawing.Size(33, 14)
        Me.lblLine3.TabIndex = 36
        Me.lblLine3.Text = "Line3"
        '
        'lblLine2
        '
        Me.lblLine2.AutoSize = True
        Me.lblLine2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine2.ForeColor = System.Drawing.Color.White
        Me.lblLine2.Location = New System.Drawing.Point(14, 33)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(33, 14)
        Me.lblLine2.TabIndex = 35
        Me.lblLine2.Text = "Line2"
        '
        'grpInfo
        '
        Me.grpInfo.Controls.Add(Me.lblDescript_1)
        Me.grpInfo.Controls.Add(Me.lblDescript_2)
        Me.grpInfo.Controls.Add(Me.lblDescript_3)
        Me.grpInfo.Controls.Add(Me.lblDescript_4)
        Me.grpInfo.ForeColor = System.Drawing.Color.White
        Me.grpInfo.Location = New System.Drawing.Point(432, 53)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(272, 100)
        Me.grpInfo.TabIndex = 100
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Info"
        '
        'lblDescript_4
        '
        Me.lblDescript_4.AutoSize = True
        Me.lblDescript_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescript_4.ForeColor = System.Drawing.Color.White
        Me.lblDescript_4.Location = New System.Drawing.Point(10, 73)
        Me.lblDescript_4.Name = "lblDescript_4"
        Me.lblDescript_4.Size = New System.Drawing.Size(160, 14)
        Me.lblDescript_4.TabIndex = 96
        Me.lblDescript_4.Text = "IFF: Identification Friend Foe"
        '
        'lblList
        '
        Me.lblList.AutoSize = True
        Me.lblList.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblList.ForeColor = System.Drawing.Color.White
        Me.lblList.Location = New System.Drawing.Point(108, 17)
        Me.lblList.Name = "lblList"
        Me.lblList.Size = New System.Drawing.Size(33, 18)
        Me.lblList.TabIndex = 45
        Me.lblList.Text = "List"
        '
        'pnlList
        '
        Me.pnlList.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlList.Controls.Add(Me.chbNatoName)
        Me.pnlList.Controls.Add(Me.chkInFalcon)
        Me.pnlList.Controls.Add(Me.lstName)
        Me.pnlList.Controls.Add(Me.lblList)
        Me.pnlList.Location = New System.Drawing.Point(13, 120)
        Me.pnlList.Name = "pnlList"
        Me.pnlList.Size = New System.Drawing.Size(260, 555)
        Me.pnlList.TabIndex = 64
        '
        'chbNatoName
        '
        Me.chbNatoName.AutoSize = True
        Me.chbNatoName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbNatoName.ForeColor = System.Drawing.Color.White
        Me.chbNatoName.Location = New System.Drawing.Point(49, 62)
        Me.chbNatoName.Name = "chbNatoName"
        Me.chbNatoName.Size = New System.Drawing.Size(103, 18)
        Me.chbNatoName.TabIndex = 49
        Me.chbNatoName.Text = "List NATO name"
        Me.chbNatoName.UseVisualStyleBackColor = True
        '
        'chkInFalcon
        '
        Me.chkInFalcon.AutoSize = True
        Me.chkInFalcon.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInFalcon.ForeColor = System.Drawing.Color.White
        Me.chkInFalcon.Location = New System.Drawing.Point(49, 38)
        Me.chkInFalcon.Name = "chkInFalcon"
        Me.chkInFalcon.Size = New System.Drawing.Size(167, 18)
        Me.chkInFalcon.TabIndex = 48
        Me.chkInFalcon.Text = "Ony show systems in Falcon"
        Me.chkInFalcon.UseVisualStyleBackColor = True
        '
        'lstName
        '
        Me.lstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstName.FormattingEnabled = True
        Me.lstName.HorizontalScrollbar = True
        Me.lstName.Location = New System.Drawing.Point(20, 88)
        Me.lstName.Name = "lstName"
        Me.lstName.Size = New System.Drawing.Size(220, 433)
        Me.lstName.TabIndex = 47
        '
        'lblTypeRight
        '
        Me.lblTypeRight.AutoSize = True
        Me.lblTypeRight.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeRight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeRight.ForeColor = System.Drawing.Color.White
        Me.lblTypeRight.Location = New System.Drawing.Point(559, 52)
        Me.lblTypeRight.Name = "lblTypeRight"
        Me.lblTypeRight.Size = New System.Drawing.Size(46, 16)
        Me.lblTypeRight.TabIndex = 76
        Me.lblTypeRight.Text = "Radar"
        '
        'lblTypeLeftUp
        '
        Me.lblTypeLeftUp.AutoSize = True
        Me.lblTypeLeftUp.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeLeftUp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeLeftUp.ForeColor = System.Drawing.Color.White
        Me.lblTypeLeftUp.Location = New System.Drawing.Point(456, 6)
        Me.lblTypeLeftUp.Name = "lblTypeLeftUp"
        Me.lblTypeLeftUp.Size = New System.Drawing.Size(67, 16)
        Me.lblTypeLeftUp.TabIndex = 77
        Me.lblTypeLeftUp.Text = "SAM SYS"
        '
        'lblTypeLeft
        '
        Me.lblTypeLeft.AutoSize = True
        Me.lblTypeLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeLeft.ForeColor = System.Drawing.Color.White
        Me.lblTypeLeft.Location = New System.Drawing.Point(463, 52)
        Me.lblTypeLeft.Name = "lblTypeLeft"
        Me.lblTypeLeft.Size = New System.Drawing.Size(35, 16)
        Me.lblTypeLeft.TabIndex = 78
        Me.lblTypeLeft.Text = "AAA"
        '
        'lblTypeRightUp
        '
        Me.lblTypeRightUp.AutoSize = True
        Me.lblTypeRightUp.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeRightUp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeRightUp.ForeColor = System.Drawing.Color.White
        Me.lblTypeRightUp.Location = New System.Drawing.Point(542, 6)
        Me.lblTypeRightUp.Name = "lblTypeRightUp"
        Me.lblTypeRightUp.Size = New System.Drawing.Size(69, 16)
        Me.lblTypeRightUp.TabIndex = 80
        Me.lblTypeRightUp.Text = "SAM MSL"
        '
        'pnlTypeLeft
        '
        Me.pnlTypeLeft.BackColor = System.Drawing.Color.Transparent
        Me.pnlTypeLeft.BackgroundImage = CType(resources.GetObject("pnlTypeLeft.BackgroundImage"), System.Drawing.Image)
        Me.pnlTypeLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlTypeLeft.ForeColor = System.Drawing.Color.White
        Me.pnlTypeLeft.Location = New System.Drawing.Point(500, 24)
        Me.pnlTypeLeft.Name = "pnlTypeLeft"
        Me.pnlTypeLeft.Size = New System.Drawing.Size(57, 62)
        Me.pnlTypeLeft.TabIndex = 75
        '
        'pnlSelections
        '
        Me.pnlSelections.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlSelections.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlSelections.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSelections.Controls.Add(Me.btnMissileClassification)
        Me.pnlSelections.Controls.Add(Me.btnSaveXml)
        Me.pnlSelections.Controls.Add(Me.btnReloadXml)
        Me.pnlSelections.Controls.Add(Me.lblTypeRightUp)
        Me.pnlSelections.Controls.Add(Me.pnlTypeLeft)
        Me.pnlSelections.Controls.Add(Me.lblTypeLeft)
        Me.pnlSelections.Controls.Add(Me.lblTypeLeftUp)
        Me.pnlSelections.Controls.Add(Me.lblTypeRight)
        Me.pnlSelections.Controls.Add(Me.lblADAType)
        Me.pnlSelections.Controls.Add(Me.lblRight)
        Me.pnlSelections.Controls.Add(Me.lblLeft)
        Me.pnlSelections.Controls.Add(Me.lblSide)
        Me.pnlSelections.Controls.Add(Me.pnlRight)
        Me.pnlSelections.Controls.Add(Me.pnlLeft)
        Me.pnlSelections.Controls.Add(Me.pnlTypeLeftUp)
        Me.pnlSelections.Controls.Add(Me.pnlTypeRight)
        Me.pnlSelections.Controls.Add(Me.pnlTypeRightUp)
        Me.pnlSelections.Location = New System.Drawing.Point(278, 15)
        Me.pnlSelections.Name = "pnlSelections"
        Me.pnlSelections.Size = New System.Drawing.Size(720, 100)
        Me.pnlSelections.TabIndex = 62
        '
        'btnMissileClassification
        '
        Me.btnMissileClassification.ForeColor = System.Drawing.Color.Black
        Me.btnMissileClassification.Location = New System.Drawing.Point(17, 63)
        Me.btnMissileClassification.Name = "btnMissileClassification"
        Me.btnMissileClassification.Size = New System.Drawing.Size(145, 23)
        Me.btnMissileClassification.TabIndex = 83
        Me.btnMissileClassification.Text = "US Missile Classification"
        Me.btnMissileClassification.UseVisualStyleBackColor = True
        '
        'btnSaveXml
        '
        Me.btnSaveXml.Location = New System.Drawing.Point(629, 6)
        Me.btnSaveXml.Name = "btnSaveXml"
        Me.btnSaveXml.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveXml.TabIndex = 82
        Me.btnSaveXml.Text = "Save XML"
        Me.btnSaveXml.UseVisualStyleBackColor = True
        Me.btnSaveXml.Visible = False
        '
        'btnReloadXml
        '
        Me.btnReloadXml.Location = New System.Drawing.Point(629, 63)
        Me.btnReloadXml.Name = "btnReloadXml"
        Me.btnReloadXml.Size = New System.Drawing.Size(75, 23)
        Me.btnReloadXml.TabIndex = 81
        Me.btnReloadXml.Text = "Reload XML"
        Me.btnReloadXml.UseVisualStyleBackColor = True
        Me.btnReloadXml.Visible = False
        '
        'lblThreatsName
        '
        Me.lblThreatsName.AutoSize = True
        Me.lblThreatsName.BackColor = System.Drawing.Color.Transparent
        Me.lblThreatsName.Font = New System.Drawing.Font("Arial", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThreatsName.ForeColor = System.Drawing.Color.White
        Me.lblThreatsName.Location = New System.Drawing.Point(66, 30)
        Me.lblThreatsName.Name = "lblThreatsName"
        Me.lblThreatsName.Size = New System.Drawing.Size(112, 32)
        Me.lblThreatsName.TabIndex = 37
        Me.lblThreatsName.Text = "Threats"
        '
        'pnlName
        '
        Me.pnlName.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlName.Controls.Add(Me.lblThreatsName)
        Me.pnlName.ForeColor = System.Drawing.Color.White
        Me.pnlName.Location = New System.Drawing.Point(13, 15)
        Me.pnlName.Name = "pnlName"
        Me.pnlName.Size = New System.Drawing.Size(260, 100)
        Me.pnlName.TabIndex = 61
        '
        'imgRWR
        '
        Me.imgRWR.ImageStream = CType(resources.GetObject("imgRWR.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgRWR.TransparentColor = System.Drawing.Color.Transparent
        Me.imgRWR.Images.SetKeyName(0, "")
        Me.imgRWR.Images.SetKeyName(1, "")
        Me.imgRWR.Images.SetKeyName(2, "")
        Me.imgRWR.Images.SetKeyName(3, "")
        Me.imgRWR.Images.SetKeyName(4, "")
        Me.imgRWR.Images.SetKeyName(5, "")
        Me.imgRWR.Images.SetKeyName(6, "")
        Me.imgRWR.Images.SetKeyName(7, "")
        Me.imgRWR.Images.SetKeyName(8, "")
        Me.imgRWR.Images.SetKeyName(9, "")
        Me.imgRWR.Images.SetKeyName(10, "")
        Me.imgRWR.Images.SetKeyName(11, "50_end.jpg")
        Me.imgRWR.Images.SetKeyName(12, "55_end.jpg")
        Me.imgRWR.Images.SetKeyName(13, "")
        Me.imgRWR.Images.SetKeyName(14, "")
        Me.imgRWR.Images.SetKeyName(15, "")
        Me.imgRWR.Images.SetKeyName(16, "")
        Me.imgRWR.Images.SetKeyName(17, "B_end.jpg")
        Me.imgRWR.Images.SetKeyName(18, "C_end.jpg")
        Me.imgRWR.Images.SetKeyName(19, "D_end.jpg")
        Me.imgRWR.Images.SetKeyName(20, "F_end.jpg")
        Me.imgRWR.Images.SetKeyName(21, "H_end.jpg")
        Me.imgRWR.Images.SetKeyName(22, "L_end.jpg")
        Me.imgRWR.Images.SetKeyName(23, "M_end.jpg")
        Me.imgRWR.Images.SetKeyName(24, "N_end.jpg")
        Me.imgRWR.Images.SetKeyName(25, "O_end.jpg")
        Me.imgRWR.Images.SetKeyName(26, "P_end.jpg")
        Me.imgRWR.Images.SetKeyName(27, "P1_end.jpg")
        Me.imgRWR.Images.SetKeyName(28, "S_end.jpg")
        '
        'cntThreats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlInfo)
        Me.Controls.Add(Me.pnlList)
        Me.Controls.Add(Me.pnlSelections)
        Me.Controls.Add(Me.pnlName)
        Me.Name = "cntThreats"
        Me.Size = New System.Drawing.Size(1016, 690)
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.grpMissileClassification.ResumeLayout(False)
        CType(Me.picRwrFireCont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRwrAcq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRadars.ResumeLayout(False)
        Me.grpRadars.PerformLayout()
        CType(Me.picRwr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.pnlList.ResumeLayout(False)
        Me.pnlList.PerformLayout()
        Me.pnlSelections.ResumeLayout(False)
        Me.pnlSelections.PerformLayout()
        Me.pnlName.ResumeLayout(False)
        Me.pnlName.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
