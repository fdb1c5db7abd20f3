Partial Class fclsLoadout
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.

    'Hinweis: Das Bearbeiten der folgenden Prozedur ist mit dem Windows Form-Designer möglich.  
    '  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsLoadout))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgvLoadOut = New System.Windows.Forms.DataGridView
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblLoadout = New System.Windows.Forms.Label
        Me.lblAircraft = New System.Windows.Forms.Label
        Me.lblHpt9 = New System.Windows.Forms.Label
        Me.lblHpt8 = New System.Windows.Forms.Label
        Me.lblHpt7 = New System.Windows.Forms.Label
        Me.lblHpt6 = New System.Windows.Forms.Label
        Me.lblHpt5 = New System.Windows.Forms.Label
        Me.lblHpt4 = New System.Windows.Forms.Label
        Me.lblHpt2 = New System.Windows.Forms.Label
        Me.lblHpt1 = New System.Windows.Forms.Label
        Me.lblHpt3 = New System.Windows.Forms.Label
        Me.lblWpn7 = New System.Windows.Forms.Label
        Me.lblWpn9 = New System.Windows.Forms.Label
        Me.lblWpn8 = New System.Windows.Forms.Label
        Me.lblWpn6 = New System.Windows.Forms.Label
        Me.lblWpn1 = New System.Windows.Forms.Label
        Me.lblWpn3 = New System.Windows.Forms.Label
        Me.lblWpn2 = New System.Windows.Forms.Label
        Me.lblWpn4 = New System.Windows.Forms.Label
        Me.lblWpn5 = New System.Windows.Forms.Label
        Me.lblAmount7 = New System.Windows.Forms.Label
        Me.lblAmount9 = New System.Windows.Forms.Label
        Me.lblAmount8 = New System.Windows.Forms.Label
        Me.lblAmount6 = New System.Windows.Forms.Label
        Me.lblAmount1 = New System.Windows.Forms.Label
        Me.lblAmount3 = New System.Windows.Forms.Label
        Me.lblAmount2 = New System.Windows.Forms.Label
        Me.lblAmount4 = New System.Windows.Forms.Label
        Me.lblAmount5 = New System.Windows.Forms.Label
        Me.tltPylon = New System.Windows.Forms.ToolTip(Me.components)
        Me.tltRack = New System.Windows.Forms.ToolTip(Me.components)
        Me.tltWpnID = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblEmptyWeight = New System.Windows.Forms.Label
        Me.lblEmptyW = New System.Windows.Forms.Label
        Me.lblLoadW = New System.Windows.Forms.Label
        Me.lblLoad = New System.Windows.Forms.Label
        Me.lblFuelW = New System.Windows.Forms.Label
        Me.lblFuel = New System.Windows.Forms.Label
        Me.lblGrossW = New System.Windows.Forms.Label
        Me.lblGross = New System.Windows.Forms.Label
        Me.picLoadout = New System.Windows.Forms.PictureBox
        Me.lblDragVal = New System.Windows.Forms.Label
        Me.lblDrag = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.lblMaxW = New System.Windows.Forms.Label
        Me.lblMax = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblAC = New System.Windows.Forms.Label
        Me.lblFLL = New System.Windows.Forms.Label
        Me.lblECM = New System.Windows.Forms.Label
        Me.lblAG = New System.Windows.Forms.Label
        Me.lblAA = New System.Windows.Forms.Label
        Me.chbTgp = New System.Windows.Forms.CheckBox
        Me.chbHTS = New System.Windows.Forms.CheckBox
        Me.lblPylon9 = New System.Windows.Forms.Label
        Me.lblPylon8 = New System.Windows.Forms.Label
        Me.lblPylon6 = New System.Windows.Forms.Label
        Me.lblPylon1 = New System.Windows.Forms.Label
        Me.lblPylon2 = New System.Windows.Forms.Label
        Me.lblPylon4 = New System.Windows.Forms.Label
        Me.lblPylon3 = New System.Windows.Forms.Label
        Me.lblPylon7 = New System.Windows.Forms.Label
        Me.lblPylon5 = New System.Windows.Forms.Label
        Me.lblRack5 = New System.Windows.Forms.Label
        Me.lblRack7 = New System.Windows.Forms.Label
        Me.lblRack3 = New System.Windows.Forms.Label
        Me.lblRack9 = New System.Windows.Forms.Label
        Me.lblRack8 = New System.Windows.Forms.Label
        Me.lblRack6 = New System.Windows.Forms.Label
        Me.lblRack1 = New System.Windows.Forms.Label
        Me.lblRack2 = New System.Windows.Forms.Label
        Me.lblRack4 = New System.Windows.Forms.Label
        Me.rbnLead = New System.Windows.Forms.RadioButton
        Me.rbnWingman = New System.Windows.Forms.RadioButton
        Me.rbnElemWingman = New System.Windows.Forms.RadioButton
        Me.rbnElemLead = New System.Windows.Forms.RadioButton
        Me.lblRack10 = New System.Windows.Forms.Label
        Me.lblPylon10 = New System.Windows.Forms.Label
        Me.lblAmount10 = New System.Windows.Forms.Label
        Me.lblWpn10 = New System.Windows.Forms.Label
        Me.lblRack11 = New System.Windows.Forms.Label
        Me.lblPylon11 = New System.Windows.Forms.Label
        Me.lblAmount11 = New System.Windows.Forms.Label
        Me.lblWpn11 = New System.Windows.Forms.Label
        Me.lblHpt5L = New System.Windows.Forms.Label
        Me.lblHpt5R = New System.Windows.Forms.Label
        Me.lblFuelIntW = New System.Windows.Forms.Label
        Me.lblFuelInt = New System.Windows.Forms.Label
        Me.lblFuelExtW = New System.Windows.Forms.Label
        Me.lblFuelExt = New System.Windows.Forms.Label
        Me.lblFuelUsedW = New System.Windows.Forms.Label
        Me.lblFuelUsed = New System.Windows.Forms.Label
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QTY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvLoadOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLoadout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvLoadOut
        '
        Me.dgvLoadOut.AllowUserToAddRows = False
        Me.dgvLoadOut.AllowUserToDeleteRows = False
        Me.dgvLoadOut.AllowUserToResizeColumns = False
        Me.dgvLoadOut.AllowUserToResizeRows = False
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvLoadOut.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvLoadOut.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvLoadOut.BackgroundColor = System.Drawing.Color.White
        Me.dgvLoadOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvLoadOut.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLoadOut.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvLoadOut.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvLoadOut.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.QTY, Me.Column13, Me.Column12, Me.Column9, Me.Column8, Me.Column7, Me.Column6, Me.Column5, Me.Column4, Me.Column3, Me.Column2, Me.Column1, Me.Column10, Me.Column11})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvLoadOut.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvLoadOut.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvLoadOut.GridColor = System.Drawing.Color.Black
        Me.dgvLoadOut.Location = New System.Drawing.Point(12, 411)
        Me.dgvLoadOut.MultiSelect = False
        Me.dgvLoadOut.Name = "dgvLoadOut"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLoadOut.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvLoadOut.RowHeadersWidth = 4
        Me.dgvLoadOut.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvLoadOut.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvLoadOut.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvLoadOut.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvLoadOut.Size = New System.Drawing.Size(1060, 405)
        Me.dgvLoadOut.TabIndex = 33
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"Loadout", "A-A", "A-G", "Other", "All"})
        Me.cboType.Location = New System.Drawing.Point(12, 384)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(71, 21)
        Me.cboType.TabIndex = 34
        '
        'lblLoadout
        '
        Me.lblLoadout.AutoSize = True
        Me.lblLoadout.Location = New System.Drawing.Point(12, 368)
        Me.lblLoadout.Name = "lblLoadout"
        Me.lblLoadout.Size = New System.Drawing.Size(46, 13)
        Me.lblLoadout.TabIndex = 36
        Me.lblLoadout.Text = "Loadout"
        '
        'lblAircraft
        '
        Me.lblAircraft.AutoSize = True
        Me.lblAircraft.Location = New System.Drawing.Point(12, 28)
        Me.lblAircraft.Name = "lblAircraft"
        Me.lblAircraft.Size = New System.Drawing.Size(40, 13)
        Me.lblAircraft.TabIndex = 37
        Me.lblAircraft.Text = "Aircraft"
        '
        'lblHpt9
        '
        Me.lblHpt9.Location = New System.Drawing.Point(321, 262)
        Me.lblHpt9.Name = "lblHpt9"
        Me.lblHpt9.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt9.TabIndex = 38
        Me.lblHpt9.Text = "9"
        Me.lblHpt9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt8
        '
        Me.lblHpt8.Location = New System.Drawing.Point(389, 262)
        Me.lblHpt8.Name = "lblHpt8"
        Me.lblHpt8.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt8.TabIndex = 39
        Me.lblHpt8.Text = "8"
        Me.lblHpt8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt7
        '
        Me.lblHpt7.Location = New System.Drawing.Point(455, 262)
        Me.lblHpt7.Name = "lblHpt7"
        Me.lblHpt7.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt7.TabIndex = 40
        Me.lblHpt7.Text = "7"
        Me.lblHpt7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt6
        '
        Me.lblHpt6.Location = New System.Drawing.Point(534, 262)
        Me.lblHpt6.Name = "lblHpt6"
        Me.lblHpt6.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt6.TabIndex = 41
        Me.lblHpt6.Text = "6"
        Me.lblHpt6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt5
        '
        Me.lblHpt5.Location = New System.Drawing.Point(663, 262)
        Me.lblHpt5.Name = "lblHpt5"
        Me.lblHpt5.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt5.TabIndex = 42
        Me.lblHpt5.Text = "5"
        Me.lblHpt5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt4
        '
        Me.lblHpt4.Location = New System.Drawing.Point(791, 262)
        Me.lblHpt4.Name = "lblHpt4"
        Me.lblHpt4.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt4.TabIndex = 43
        Me.lblHpt4.Text = "4"
        Me.lblHpt4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt2
        '
        Me.lblHpt2.Location = New System.Drawing.Point(937, 262)
        Me.lblHpt2.Name = "lblHpt2"
        Me.lblHpt2.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt2.TabIndex = 44
        Me.lblHpt2.Text = "2"
        Me.lblHpt2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt1
        '
        Me.lblHpt1.Location = New System.Drawing.Point(1017, 262)
        Me.lblHpt1.Name = "lblHpt1"
        Me.lblHpt1.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt1.TabIndex = 45
        Me.lblHpt1.Text = "1"
        Me.lblHpt1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt3
        '
        Me.lblHpt3.Location = New System.Drawing.Point(866, 262)
        Me.lblHpt3.Name = "lblHpt3"
        Me.lblHpt3.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt3.TabIndex = 54
        Me.lblHpt3.Text = "3"
        Me.lblHpt3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn7
        '
        Me.lblWpn7.Location = New System.Drawing.Point(423, 369)
        Me.lblWpn7.Name = "lblWpn7"
        Me.lblWpn7.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn7.TabIndex = 73
        Me.lblWpn7.Text = "Wpn7"
        Me.lblWpn7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn9
        '
        Me.lblWpn9.Location = New System.Drawing.Point(284, 371)
        Me.lblWpn9.Name = "lblWpn9"
        Me.lblWpn9.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn9.TabIndex = 72
        Me.lblWpn9.Text = "Wpn9"
        Me.lblWpn9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn8
        '
        Me.lblWpn8.Location = New System.Drawing.Point(355, 338)
        Me.lblWpn8.Name = "lblWpn8"
        Me.lblWpn8.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn8.TabIndex = 71
        Me.lblWpn8.Text = "Wpn8"
        Me.lblWpn8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn6
        '
        Me.lblWpn6.Location = New System.Drawing.Point(501, 341)
        Me.lblWpn6.Name = "lblWpn6"
        Me.lblWpn6.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn6.TabIndex = 70
        Me.lblWpn6.Text = "Wpn6"
        Me.lblWpn6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn1
        '
        Me.lblWpn1.Location = New System.Drawing.Point(985, 368)
        Me.lblWpn1.Name = "lblWpn1"
        Me.lblWpn1.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn1.TabIndex = 69
        Me.lblWpn1.Text = "Wpn1"
        Me.lblWpn1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn3
        '
        Me.lblWpn3.Location = New System.Drawing.Point(833, 369)
        Me.lblWpn3.Name = "lblWpn3"
        Me.lblWpn3.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn3.TabIndex = 68
        Me.lblWpn3.Text = "Wpn3"
        Me.lblWpn3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn2
        '
        Me.lblWpn2.Location = New System.Drawing.Point(905, 336)
        Me.lblWpn2.Name = "lblWpn2"
        Me.lblWpn2.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn2.TabIndex = 67
        Me.lblWpn2.Text = "Wpn2"
        Me.lblWpn2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn4
        '
        Me.lblWpn4.Location = New System.Drawing.Point(758, 336)
        Me.lblWpn4.Name = "lblWpn4"
        Me.lblWpn4.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn4.TabIndex = 66
        Me.lblWpn4.Text = "Wpn4"
        Me.lblWpn4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn5
        '
        Me.lblWpn5.Location = New System.Drawing.Point(628, 368)
        Me.lblWpn5.Name = "lblWpn5"
        Me.lblWpn5.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn5.TabIndex = 65
        Me.lblWpn5.Text = "Wpn5"
        Me.lblWpn5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount7
        '
        Me.lblAmount7.Location = New System.Drawing.Point(453, 384)
        Me.lblAmount7.Name = "lblAmount7"
        Me.lblAmount7.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount7.TabIndex = 82
        Me.lblAmount7.Text = "Amount7"
        Me.lblAmount7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount9
        '
        Me.lblAmount9.Location = New System.Drawing.Point(314, 384)
        Me.lblAmount9.Name = "lblAmount9"
        Me.lblAmount9.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount9.TabIndex = 81
        Me.lblAmount9.Text = "Amount9"
        Me.lblAmount9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount8
        '
        Me.lblAmount8.Location = New System.Drawing.Point(385, 351)
        Me.lblAmount8.Name = "lblAmount8"
        Me.lblAmount8.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount8.TabIndex = 80
        Me.lblAmount8.Text = "Amount8"
        Me.lblAmount8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount6
        '
        Me.lblAmount6.Location = New System.Drawing.Point(532, 356)
        Me.lblAmount6.Name = "lblAmount6"
        Me.lblAmount6.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount6.TabIndex = 79
        Me.lblAmount6.Text = "Amount6"
        Me.lblAmount6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount1
        '
        Me.lblAmount1.Location = New System.Drawing.Point(1016, 383)
        Me.lblAmount1.Name = "lblAmount1"
        Me.lblAmount1.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount1.TabIndex = 78
        Me.lblAmount1.Text = "Amount1"
        Me.lblAmount1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount3
        '
        Me.lblAmount3.Location = New System.Drawing.Point(864, 384)
        Me.lblAmount3.Name = "lblAmount3"
        Me.lblAmount3.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount3.TabIndex = 77
        Me.lblAmount3.Text = "Amount3"
        Me.lblAmount3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount2
        '
        Me.lblAmount2.Location = New System.Drawing.Point(931, 351)
        Me.lblAmount2.Name = "lblAmount2"
        Me.lblAmount2.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount2.TabIndex = 76
        Me.lblAmount2.Text = "Amount2"
        Me.lblAmount2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount4
        '
        Me.lblAmount4.Location = New System.Drawing.Point(787, 351)
        Me.lblAmount4.Name = "lblAmount4"
        Me.lblAmount4.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount4.TabIndex = 75
        Me.lblAmount4.Text = "Amount4"
        Me.lblAmount4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount5
        '
        Me.lblAmount5.Location = New System.Drawing.Point(660, 383)
        Me.lblAmount5.Name = "lblAmount5"
        Me.lblAmount5.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount5.TabIndex = 74
        Me.lblAmount5.Text = "Amount5"
        Me.lblAmount5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEmptyWeight
        '
        Me.lblEmptyWeight.AutoSize = True
        Me.lblEmptyWeight.Location = New System.Drawing.Point(1023, 89)
        Me.lblEmptyWeight.Name = "lblEmptyWeight"
        Me.lblEmptyWeight.Size = New System.Drawing.Size(39, 13)
        Me.lblEmptyWeight.TabIndex = 83
        Me.lblEmptyWeight.Text = "Empty:"
        '
        'lblEmptyW
        '
        Me.lblEmptyW.Location = New System.Drawing.Point(1080, 89)
        Me.lblEmptyW.Name = "lblEmptyW"
        Me.lblEmptyW.Size = New System.Drawing.Size(50, 14)
        Me.lblEmptyW.TabIndex = 84
        Me.lblEmptyW.Text = "35000"
        Me.lblEmptyW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLoadW
        '
        Me.lblLoadW.Location = New System.Drawing.Point(1080, 108)
        Me.lblLoadW.Name = "lblLoadW"
        Me.lblLoadW.Size = New System.Drawing.Size(50, 14)
        Me.lblLoadW.TabIndex = 86
        Me.lblLoadW.Text = "5000"
        Me.lblLoadW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.Location = New System.Drawing.Point(1023, 108)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.Size = New System.Drawing.Size(34, 13)
        Me.lblLoad.TabIndex = 85
        Me.lblLoad.Text = "Load:"
        '
        'lblFuelW
        '
        Me.lblFuelW.Location = New System.Drawing.Point(1080, 176)
        Me.lblFuelW.Name = "lblFuelW"
        Me.lblFuelW.Size = New System.Drawing.Size(50, 14)
        Me.lblFuelW.TabIndex = 88
        Me.lblFuelW.Text = "7000"
        Me.lblFuelW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuel
        '
        Me.lblFuel.AutoSize = True
        Me.lblFuel.Location = New System.Drawing.Point(1023, 176)
        Me.lblFuel.Name = "lblFuel"
        Me.lblFuel.Size = New System.Drawing.Size(30, 13)
        Me.lblFuel.TabIndex = 87
        Me.lblFuel.Text = "Fuel:"
        '
        'lblGrossW
        '
        Me.lblGrossW.Location = New System.Drawing.Point(1080, 194)
        Me.lblGrossW.Name = "lblGrossW"
        Me.lblGrossW.Size = New System.Drawing.Size(50, 14)
        Me.lblGrossW.TabIndex = 90
        Me.lblGrossW.Text = "40000"
        Me.lblGrossW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGross
        '
        Me.lblGross.AutoSize = True
        Me.lblGross.Location = New System.Drawing.Point(1023, 194)
        Me.lblGross.Name = "lblGross"
        Me.lblGross.Size = New System.Drawing.Size(37, 13)
        Me.lblGross.TabIndex = 89
        Me.lblGross.Text = "Gross:"
        '
        'picLoadout
        '
        Me.picLoadout.BackgroundImage = CType(resources.GetObject("picLoadout.BackgroundImage"), System.Drawing.Image)
        Me.picLoadout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLoadout.Location = New System.Drawing.Point(345, 10)
        Me.picLoadout.Name = "picLoadout"
        Me.picLoadout.Size = New System.Drawing.Size(650, 250)
        Me.picLoadout.TabIndex = 91
        Me.picLoadout.TabStop = False
        '
        'lblDragVal
        '
        Me.lblDragVal.Location = New System.Drawing.Point(1080, 238)
        Me.lblDragVal.Name = "lblDragVal"
        Me.lblDragVal.Size = New System.Drawing.Size(50, 14)
        Me.lblDragVal.TabIndex = 93
        Me.lblDragVal.Text = "100"
        Me.lblDragVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDrag
        '
        Me.lblDrag.AutoSize = True
        Me.lblDrag.Location = New System.Drawing.Point(1023, 238)
        Me.lblDrag.Name = "lblDrag"
        Me.lblDrag.Size = New System.Drawing.Size(33, 13)
        Me.lblDrag.TabIndex = 92
        Me.lblDrag.Text = "Drag:"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(16, 336)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(92, 23)
        Me.btnClear.TabIndex = 94
        Me.btnClear.Text = "Clear All"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblMaxW
        '
        Me.lblMaxW.Location = New System.Drawing.Point(1080, 211)
        Me.lblMaxW.Name = "lblMaxW"
        Me.lblMaxW.Size = New System.Drawing.Size(50, 14)
        Me.lblMaxW.TabIndex = 96
        Me.lblMaxW.Text = "40000"
        Me.lblMaxW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.Location = New System.Drawing.Point(1023, 211)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(30, 13)
        Me.lblMax.TabIndex = 95
        Me.lblMax.Text = "Max:"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(1026, 44)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 97
        Me.btnOK.Text = "Ok"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(1026, 10)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 98
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblAC
        '
        Me.lblAC.AutoSize = True
        Me.lblAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC.Location = New System.Drawing.Point(12, 52)
        Me.lblAC.Name = "lblAC"
        Me.lblAC.Size = New System.Drawing.Size(68, 20)
        Me.lblAC.TabIndex = 99
        Me.lblAC.Text = "Aircraft"
        '
        'lblFLL
        '
        Me.lblFLL.Location = New System.Drawing.Point(12, 172)
        Me.lblFLL.Name = "lblFLL"
        Me.lblFLL.Size = New System.Drawing.Size(228, 13)
        Me.lblFLL.TabIndex = 106
        Me.lblFLL.Text = "Fuel:"
        '
        'lblECM
        '
        Me.lblECM.Location = New System.Drawing.Point(12, 147)
        Me.lblECM.Name = "lblECM"
        Me.lblECM.Size = New System.Drawing.Size(228, 13)
        Me.lblECM.TabIndex = 105
        Me.lblECM.Text = "ECM:"
        '
        'lblAG
        '
        Me.lblAG.Location = New System.Drawing.Point(12, 121)
        Me.lblAG.Name = "lblAG"
        Me.lblAG.Size = New System.Drawing.Size(228, 13)
        Me.lblAG.TabIndex = 104
        Me.lblAG.Text = "AG:"
        '
        'lblAA
        '
        Me.lblAA.Location = New System.Drawing.Point(12, 99)
        Me.lblAA.Name = "lblAA"
        Me.lblAA.Size = New System.Drawing.Size(228, 13)
        Me.lblAA.TabIndex = 103
        Me.lblAA.Text = "AA:"
        '
        'chbTgp
        '
        Me.chbTgp.AutoSize = True
        Me.chbTgp.Location = New System.Drawing.Point(104, 388)
        Me.chbTgp.Name = "chbTgp"
        Me.chbTgp.Size = New System.Drawing.Size(48, 17)
        Me.chbTgp.TabIndex = 107
        Me.chbTgp.Text = "TGP"
        Me.chbTgp.UseVisualStyleBackColor = True
        '
        'chbHTS
        '
        Me.chbHTS.AutoSize = True
        Me.chbHTS.Location = New System.Drawing.Point(167, 388)
        Me.chbHTS.Name = "chbHTS"
        Me.chbHTS.Size = New System.Drawing.Size(48, 17)
        Me.chbHTS.TabIndex = 108
        Me.chbHTS.Text = "HTS"
        Me.chbHTS.UseVisualStyleBackColor = True
        '
        'lblPylon9
        '
        Me.lblPylon9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon9.Location = New System.Drawing.Point(321, 283)
        Me.lblPylon9.Name = "lblPylon9"
        Me.lblPylon9.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon9.TabIndex = 114
        Me.lblPylon9.Text = "O"
        Me.lblPylon9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon8
        '
        Me.lblPylon8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon8.Location = New System.Drawing.Point(389, 283)
        Me.lblPylon8.Name = "lblPylon8"
        Me.lblPylon8.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon8.TabIndex = 113
        Me.lblPylon8.Text = "O"
        Me.lblPylon8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon6
        '
        Me.lblPylon6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon6.Location = New System.Drawing.Point(534, 281)
        Me.lblPylon6.Name = "lblPylon6"
        Me.lblPylon6.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon6.TabIndex = 112
        Me.lblPylon6.Text = "O"
        Me.lblPylon6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon1
        '
        Me.lblPylon1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon1.Location = New System.Drawing.Point(1017, 283)
        Me.lblPylon1.Name = "lblPylon1"
        Me.lblPylon1.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon1.TabIndex = 111
        Me.lblPylon1.Text = "O"
        Me.lblPylon1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon2
        '
        Me.lblPylon2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon2.Location = New System.Drawing.Point(937, 281)
        Me.lblPylon2.Name = "lblPylon2"
        Me.lblPylon2.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon2.TabIndex = 110
        Me.lblPylon2.Text = "O"
        Me.lblPylon2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon4
        '
        Me.lblPylon4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon4.Location = New System.Drawing.Point(791, 281)
        Me.lblPylon4.Name = "lblPylon4"
        Me.lblPylon4.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon4.TabIndex = 109
        Me.lblPylon4.Text = "O"
        Me.lblPylon4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon3
        '
        Me.lblPylon3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon3.Location = New System.Drawing.Point(866, 283)
        Me.lblPylon3.Name = "lblPylon3"
        Me.lblPylon3.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon3.TabIndex = 115
        Me.lblPylon3.Text = "O"
        Me.lblPylon3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon7
        '
        Me.lblPylon7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon7.Location = New System.Drawing.Point(455, 281)
        Me.lblPylon7.Name = "lblPylon7"
        Me.lblPylon7.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon7.TabIndex = 116
        Me.lblPylon7.Text = "O"
        Me.lblPylon7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon5
        '
        Me.lblPylon5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon5.Location = New System.Drawing.Point(663, 280)
        Me.lblPylon5.Name = "lblPylon5"
        Me.lblPylon5.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon5.TabIndex = 117
        Me.lblPylon5.Text = "O"
        Me.lblPylon5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack5
        '
        Me.lblRack5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack5.Location = New System.Drawing.Point(663, 299)
        Me.lblRack5.Name = "lblRack5"
        Me.lblRack5.Size = New System.Drawing.Size(20, 13)
        Me.lblRack5.TabIndex = 126
        Me.lblRack5.Text = "O"
        Me.lblRack5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack7
        '
        Me.lblRack7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack7.Location = New System.Drawing.Point(455, 300)
        Me.lblRack7.Name = "lblRack7"
        Me.lblRack7.Size = New System.Drawing.Size(20, 13)
        Me.lblRack7.TabIndex = 125
        Me.lblRack7.Text = "O"
        Me.lblRack7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack3
        '
        Me.lblRack3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack3.Location = New System.Drawing.Point(866, 302)
        Me.lblRack3.Name = "lblRack3"
        Me.lblRack3.Size = New System.Drawing.Size(20, 13)
        Me.lblRack3.TabIndex = 124
        Me.lblRack3.Text = "O"
        Me.lblRack3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack9
        '
        Me.lblRack9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack9.Location = New System.Drawing.Point(321, 302)
        Me.lblRack9.Name = "lblRack9"
        Me.lblRack9.Size = New System.Drawing.Size(20, 13)
        Me.lblRack9.TabIndex = 123
        Me.lblRack9.Text = "O"
        Me.lblRack9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack8
        '
        Me.lblRack8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack8.Location = New System.Drawing.Point(389, 302)
        Me.lblRack8.Name = "lblRack8"
        Me.lblRack8.Size = New System.Drawing.Size(20, 13)
        Me.lblRack8.TabIndex = 122
        Me.lblRack8.Text = "O"
        Me.lblRack8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack6
        '
        Me.lblRack6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack6.Location = New System.Drawing.Point(534, 300)
        Me.lblRack6.Name = "lblRack6"
        Me.lblRack6.Size = New System.Drawing.Size(20, 13)
        Me.lblRack6.TabIndex = 121
        Me.lblRack6.Text = "O"
        Me.lblRack6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack1
        '
        Me.lblRack1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack1.Location = New System.Drawing.Point(1017, 302)
        Me.lblRack1.Name = "lblRack1"
        Me.lblRack1.Size = New System.Drawing.Size(20, 13)
        Me.lblRack1.TabIndex = 120
        Me.lblRack1.Text = "O"
        Me.lblRack1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack2
        '
        Me.lblRack2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack2.Location = New System.Drawing.Point(937, 300)
        Me.lblRack2.Name = "lblRack2"
        Me.lblRack2.Size = New System.Drawing.Size(20, 13)
        Me.lblRack2.TabIndex = 119
        Me.lblRack2.Text = "O"
        Me.lblRack2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack4
        '
        Me.lblRack4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack4.Location = New System.Drawing.Point(791, 300)
        Me.lblRack4.Name = "lblRack4"
        Me.lblRack4.Size = New System.Drawing.Size(20, 13)
        Me.lblRack4.TabIndex = 118
        Me.lblRack4.Text = "O"
        Me.lblRack4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rbnLead
        '
        Me.rbnLead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnLead.Location = New System.Drawing.Point(16, 216)
        Me.rbnLead.Name = "rbnLead"
        Me.rbnLead.Size = New System.Drawing.Size(92, 24)
        Me.rbnLead.TabIndex = 127
        Me.rbnLead.TabStop = True
        Me.rbnLead.Text = "1. Lead"
        Me.rbnLead.UseVisualStyleBackColor = True
        '
        'rbnWingman
        '
        Me.rbnWingman.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWingman.Location = New System.Drawing.Point(16, 236)
        Me.rbnWingman.Name = "rbnWingman"
        Me.rbnWingman.Size = New System.Drawing.Size(92, 24)
        Me.rbnWingman.TabIndex = 128
        Me.rbnWingman.TabStop = True
        Me.rbnWingman.Text = "2. Wingman"
        Me.rbnWingman.UseVisualStyleBackColor = True
        '
        'rbnElemWingman
        '
        Me.rbnElemWingman.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnElemWingman.Location = New System.Drawing.Point(16, 277)
        Me.rbnElemWingman.Name = "rbnElemWingman"
        Me.rbnElemWingman.Size = New System.Drawing.Size(132, 24)
        Me.rbnElemWingman.TabIndex = 130
        Me.rbnElemWingman.TabStop = True
        Me.rbnElemWingman.Text = "4. Element Wingman"
        Me.rbnElemWingman.UseVisualStyleBackColor = True
        '
        'rbnElemLead
        '
        Me.rbnElemLead.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnElemLead.Location = New System.Drawing.Point(16, 257)
        Me.rbnElemLead.Name = "rbnElemLead"
        Me.rbnElemLead.Size = New System.Drawing.Size(107, 24)
        Me.rbnElemLead.TabIndex = 129
        Me.rbnElemLead.TabStop = True
        Me.rbnElemLead.Text = "3. Element Lead"
        Me.rbnElemLead.UseVisualStyleBackColor = True
        '
        'lblRack10
        '
        Me.lblRack10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack10.Location = New System.Drawing.Point(729, 299)
        Me.lblRack10.Name = "lblRack10"
        Me.lblRack10.Size = New System.Drawing.Size(20, 13)
        Me.lblRack10.TabIndex = 134
        Me.lblRack10.Text = "O"
        Me.lblRack10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon10
        '
        Me.lblPylon10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon10.Location = New System.Drawing.Point(729, 280)
        Me.lblPylon10.Name = "lblPylon10"
        Me.lblPylon10.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon10.TabIndex = 133
        Me.lblPylon10.Text = "O"
        Me.lblPylon10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount10
        '
        Me.lblAmount10.Location = New System.Drawing.Point(723, 331)
        Me.lblAmount10.Name = "lblAmount10"
        Me.lblAmount10.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount10.TabIndex = 132
        Me.lblAmount10.Text = "Amount10"
        Me.lblAmount10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn10
        '
        Me.lblWpn10.Location = New System.Drawing.Point(696, 316)
        Me.lblWpn10.Name = "lblWpn10"
        Me.lblWpn10.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn10.TabIndex = 131
        Me.lblWpn10.Text = "Wpn10"
        Me.lblWpn10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRack11
        '
        Me.lblRack11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRack11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRack11.Location = New System.Drawing.Point(599, 300)
        Me.lblRack11.Name = "lblRack11"
        Me.lblRack11.Size = New System.Drawing.Size(20, 13)
        Me.lblRack11.TabIndex = 138
        Me.lblRack11.Text = "O"
        Me.lblRack11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPylon11
        '
        Me.lblPylon11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPylon11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPylon11.Location = New System.Drawing.Point(599, 281)
        Me.lblPylon11.Name = "lblPylon11"
        Me.lblPylon11.Size = New System.Drawing.Size(20, 13)
        Me.lblPylon11.TabIndex = 137
        Me.lblPylon11.Text = "O"
        Me.lblPylon11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAmount11
        '
        Me.lblAmount11.Location = New System.Drawing.Point(593, 332)
        Me.lblAmount11.Name = "lblAmount11"
        Me.lblAmount11.Size = New System.Drawing.Size(29, 13)
        Me.lblAmount11.TabIndex = 136
        Me.lblAmount11.Text = "Amount11"
        Me.lblAmount11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWpn11
        '
        Me.lblWpn11.Location = New System.Drawing.Point(566, 317)
        Me.lblWpn11.Name = "lblWpn11"
        Me.lblWpn11.Size = New System.Drawing.Size(90, 13)
        Me.lblWpn11.TabIndex = 135
        Me.lblWpn11.Text = "Wpn11"
        Me.lblWpn11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt5L
        '
        Me.lblHpt5L.Location = New System.Drawing.Point(599, 262)
        Me.lblHpt5L.Name = "lblHpt5L"
        Me.lblHpt5L.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt5L.TabIndex = 139
        Me.lblHpt5L.Text = "5L"
        Me.lblHpt5L.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHpt5R
        '
        Me.lblHpt5R.Location = New System.Drawing.Point(729, 262)
        Me.lblHpt5R.Name = "lblHpt5R"
        Me.lblHpt5R.Size = New System.Drawing.Size(20, 13)
        Me.lblHpt5R.TabIndex = 140
        Me.lblHpt5R.Text = "5R"
        Me.lblHpt5R.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFuelIntW
        '
        Me.lblFuelIntW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuelIntW.Location = New System.Drawing.Point(1080, 126)
        Me.lblFuelIntW.Name = "lblFuelIntW"
        Me.lblFuelIntW.Size = New System.Drawing.Size(50, 14)
        Me.lblFuelIntW.TabIndex = 142
        Me.lblFuelIntW.Text = "7000"
        Me.lblFuelIntW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelInt
        '
        Me.lblFuelInt.AutoSize = True
        Me.lblFuelInt.Location = New System.Drawing.Point(1023, 126)
        Me.lblFuelInt.Name = "lblFuelInt"
        Me.lblFuelInt.Size = New System.Drawing.Size(45, 13)
        Me.lblFuelInt.TabIndex = 141
        Me.lblFuelInt.Text = "Fuel Int:"
        '
        'lblFuelExtW
        '
        Me.lblFuelExtW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuelExtW.Location = New System.Drawing.Point(1080, 142)
        Me.lblFuelExtW.Name = "lblFuelExtW"
        Me.lblFuelExtW.Size = New System.Drawing.Size(50, 14)
        Me.lblFuelExtW.TabIndex = 144
        Me.lblFuelExtW.Text = "7000"
        Me.lblFuelExtW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelExt
        '
        Me.lblFuelExt.AutoSize = True
        Me.lblFuelExt.Location = New System.Drawing.Point(1023, 142)
        Me.lblFuelExt.Name = "lblFuelExt"
        Me.lblFuelExt.Size = New System.Drawing.Size(48, 13)
        Me.lblFuelExt.TabIndex = 143
        Me.lblFuelExt.Text = "Fuel Ext:"
        '
        'lblFuelUsedW
        '
        Me.lblFuelUsedW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFuelUsedW.ForeColor = System.Drawing.Color.Red
        Me.lblFuelUsedW.Location = New System.Drawing.Point(1080, 159)
        Me.lblFuelUsedW.Name = "lblFuelUsedW"
        Me.lblFuelUsedW.Size = New System.Drawing.Size(50, 14)
        Me.lblFuelUsedW.TabIndex = 146
        Me.lblFuelUsedW.Text = "7000"
        Me.lblFuelUsedW.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFuelUsed
        '
        Me.lblFuelUsed.AutoSize = True
        Me.lblFuelUsed.Location = New System.Drawing.Point(1023, 159)
        Me.lblFuelUsed.Name = "lblFuelUsed"
        Me.lblFuelUsed.Size = New System.Drawing.Size(58, 13)
        Me.lblFuelUsed.TabIndex = 145
        Me.lblFuelUsed.Text = "Fuel Used:"
        '
        'Column0
        '
        Me.Column0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column0.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column0.HeaderText = "Name"
        Me.Column0.MaxInputLength = 20
        Me.Column0.Name = "Column0"
        Me.Column0.Width = 200
        '
        'QTY
        '
        Me.QTY.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.QTY.DefaultCellStyle = DataGridViewCellStyle6
        Me.QTY.HeaderText = "QTY"
        Me.QTY.Name = "QTY"
        Me.QTY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.QTY.Width = 60
        '
        'Column13
        '
        Me.Column13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column13.HeaderText = "11"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 70
        '
        'Column12
        '
        Me.Column12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column12.HeaderText = "10"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 70
        '
        'Column9
        '
        Me.Column9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column9.HeaderText = "9"
        Me.Column9.MaxInputLength = 1
        Me.Column9.Name = "Column9"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 70
        '
        'Column8
        '
        Me.Column8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column8.HeaderText = "8"
        Me.Column8.MaxInputLength = 1
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 70
        '
        'Column7
        '
        Me.Column7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column7.HeaderText = "7"
        Me.Column7.MaxInputLength = 1
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 70
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column6.HeaderText = "6"
        Me.Column6.MaxInputLength = 1
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 70
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column5.HeaderText = "5"
        Me.Column5.MaxInputLength = 1
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 70
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column4.HeaderText = "4"
        Me.Column4.MaxInputLength = 1
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 70
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column3.HeaderText = "3"
        Me.Column3.MaxInputLength = 1
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 70
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle17
        Me.Column2.HeaderText = "2"
        Me.Column2.MaxInputLength = 1
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 70
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.White
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle18
        Me.Column1.HeaderText = "1"
        Me.Column1.MaxInputLength = 1
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 70
        '
        'Column10
        '
        Me.Column10.HeaderText = "WpnID"
        Me.Column10.Name = "Column10"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Visible = False
        Me.Column10.Width = 76
        '
        'Column11
        '
        Me.Column11.HeaderText = "StoresListID"
        Me.Column11.Name = "Column11"
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Visible = False
        Me.Column11.Width = 130
        '
        'fclsLoadout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1260, 857)
        Me.Controls.Add(Me.lblFuelUsedW)
        Me.Controls.Add(Me.lblFuelUsed)
        Me.Controls.Add(Me.lblFuelExtW)
        Me.Controls.Add(Me.lblFuelExt)
        Me.Controls.Add(Me.lblFuelIntW)
        Me.Controls.Add(Me.lblFuelInt)
        Me.Controls.Add(Me.lblHpt5R)
        Me.Controls.Add(Me.lblHpt5L)
        Me.Controls.Add(Me.lblRack11)
        Me.Controls.Add(Me.lblPylon11)
        Me.Controls.Add(Me.lblAmount11)
        Me.Controls.Add(Me.lblWpn11)
        Me.Controls.Add(Me.lblRack10)
        Me.Controls.Add(Me.lblPylon10)
        Me.Controls.Add(Me.lblAmount10)
        Me.Controls.Add(Me.lblWpn10)
        Me.Controls.Add(Me.rbnElemWingman)
        Me.Controls.Add(Me.rbnElemLead)
        Me.Controls.Add(Me.rbnWingman)
        Me.Controls.Add(Me.rbnLead)
        Me.Controls.Add(Me.lblRack5)
        Me.Controls.Add(Me.lblRack7)
        Me.Controls.Add(Me.lblRack3)
        Me.Controls.Add(Me.lblRack9)
        Me.Controls.Add(Me.lblRack8)
        Me.Controls.Add(Me.lblRack6)
        Me.Controls.Add(Me.lblRack1)
        Me.Controls.Add(Me.lblRack2)
        Me.Controls.Add(Me.lblRack4)
        Me.Controls.Add(Me.lblPylon5)
        Me.Controls.Add(Me.lblPylon7)
        Me.Controls.Add(Me.lblPylon3)
        Me.Controls.Add(Me.lblPylon9)
        Me.Controls.Add(Me.lblPylon8)
        Me.Controls.Add(Me.lblPylon6)
        Me.Controls.Add(Me.lblPylon1)
        Me.Controls.Add(Me.lblPylon2)
        Me.Controls.Add(Me.lblPylon4)
        Me.Controls.Add(Me.chbHTS)
        Me.Controls.Add(Me.chbTgp)
        Me.Controls.Add(Me.lblFLL)
        Me.Controls.Add(Me.lblECM)
        Me.Controls.Add(Me.lblAG)
        Me.Controls.Add(Me.lblAA)
        Me.Controls.Add(Me.lblAC)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblMaxW)
        Me.Controls.Add(Me.lblMax)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.lblDragVal)
        Me.Controls.Add(Me.lblDrag)
        Me.Controls.Add(Me.lblGrossW)
        Me.Controls.Add(Me.lblGross)
        Me.Controls.Add(Me.lblFuelW)
        Me.Controls.Add(Me.lblFuel)
        Me.Controls.Add(Me.lblLoadW)
        Me.Controls.Add(Me.lblLoad)
        Me.Controls.Add(Me.lblEmptyW)
        Me.Controls.Add(Me.lblEmptyWeight)
        Me.Controls.Add(Me.lblAmount7)
        Me.Controls.Add(Me.lblAmount9)
        Me.Controls.Add(Me.lblAmount8)
        Me.Controls.Add(Me.lblAmount6)
        Me.Controls.Add(Me.lblAmount1)
        Me.Controls.Add(Me.lblAmount3)
        Me.Controls.Add(Me.lblAmount2)
        Me.Controls.Add(Me.lblAmount4)
        Me.Controls.Add(Me.lblAmount5)
        Me.Controls.Add(Me.lblWpn7)
        Me.Controls.Add(Me.lblWpn9)
        Me.Controls.Add(Me.lblWpn8)
        Me.Controls.Add(Me.lblWpn6)
        Me.Controls.Add(Me.lblWpn1)
        Me.Controls.Add(Me.lblWpn3)
        Me.Controls.Add(Me.lblWpn2)
        Me.Controls.Add(Me.lblWpn4)
        Me.Controls.Add(Me.lblWpn5)
        Me.Controls.Add(Me.lblHpt3)
        Me.Controls.Add(Me.lblHpt1)
        Me.Controls.Add(Me.lblHpt2)
        Me.Controls.Add(Me.lblHpt4)
        Me.Controls.Add(Me.lblHpt5)
        Me.Controls.Add(Me.lblHpt6)
        Me.Controls.Add(Me.lblHpt7)
        Me.Controls.Add(Me.lblHpt8)
        Me.Controls.Add(Me.lblHpt9)
        Me.Controls.Add(Me.lblAircraft)
        Me.Controls.Add(Me.lblLoadout)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.dgvLoadOut)
        Me.Controls.Add(Me.picLoadout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsLoadout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Loadout"
        Me.TopMost = True
        CType(Me.dgvLoadOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLoadout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
