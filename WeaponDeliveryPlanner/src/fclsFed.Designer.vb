<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsFed
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvFed = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chbShowAll = New System.Windows.Forms.CheckBox()
        Me.lblCoordinates = New System.Windows.Forms.Label()
        Me.lblBaseCoordinates = New System.Windows.Forms.Label()
        Me.lblNumFeatures = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cmsFed = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsFedOld = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.chbNr = New System.Windows.Forms.CheckBox()
        Me.btnReloadFedInfo = New System.Windows.Forms.Button()
        Me.lblOrig = New System.Windows.Forms.Label()
        Me.lblMouse = New System.Windows.Forms.Label()
        Me.lblPos = New System.Windows.Forms.Label()
        Me.lblFeet = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblOrg = New System.Windows.Forms.Label()
        Me.lblM = New System.Windows.Forms.Label()
        Me.lblP = New System.Windows.Forms.Label()
        Me.lblF = New System.Windows.Forms.Label()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.lblZoom = New System.Windows.Forms.Label()
        Me.chbIgnore = New System.Windows.Forms.CheckBox()
        Me.lblI = New System.Windows.Forms.Label()
        Me.lblIgnore = New System.Windows.Forms.Label()
        Me.chbFill = New System.Windows.Forms.CheckBox()
        Me.lblCurCoordinates = New System.Windows.Forms.Label()
        Me.lblCurCoord = New System.Windows.Forms.Label()
        Me.lsbSelect = New System.Windows.Forms.ListBox()
        Me.btnReloadTiles = New System.Windows.Forms.Button()
        Me.chbTiles = New System.Windows.Forms.CheckBox()
        Me.cntImageControl = New WeaponDeliveryPlanner.cntImageControl()
        CType(Me.dgvFed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFed.SuspendLayout()
        Me.cmsFedOld.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvFed
        '
        Me.dgvFed.AllowUserToAddRows = False
        Me.dgvFed.AllowUserToDeleteRows = False
        Me.dgvFed.AllowUserToResizeColumns = False
        Me.dgvFed.AllowUserToResizeRows = False
        Me.dgvFed.BackgroundColor = System.Drawing.Color.White
        Me.dgvFed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvFed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFed.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column9, Me.Value, Me.Column10, Me.Column17})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.NullValue = Nothing
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFed.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvFed.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvFed.Location = New System.Drawing.Point(681, 35)
        Me.dgvFed.MultiSelect = False
        Me.dgvFed.Name = "dgvFed"
        Me.dgvFed.RowHeadersVisible = False
        Me.dgvFed.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFed.Size = New System.Drawing.Size(577, 380)
        Me.dgvFed.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Number"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "Name"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "North"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 66
        '
        'Column4
        '
        Me.Column4.HeaderText = "East"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 66
        '
        'Column9
        '
        Me.Column9.HeaderText = "Hdg"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 40
        '
        'Value
        '
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Value.DefaultCellStyle = DataGridViewCellStyle10
        Me.Value.HeaderText = "Value"
        Me.Value.Name = "Value"
        Me.Value.Width = 40
        '
        'Column10
        '
        Me.Column10.HeaderText = "Value"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 60
        '
        'Column17
        '
        Me.Column17.HeaderText = "Status"
        Me.Column17.Name = "Column17"
        '
        'chbShowAll
        '
        Me.chbShowAll.AutoSize = True
        Me.chbShowAll.Location = New System.Drawing.Point(692, 11)
        Me.chbShowAll.Name = "chbShowAll"
        Me.chbShowAll.Size = New System.Drawing.Size(68, 18)
        Me.chbShowAll.TabIndex = 1
        Me.chbShowAll.Text = "Show all"
        Me.chbShowAll.UseVisualStyleBackColor = True
        '
        'lblCoordinates
        '
        Me.lblCoordinates.AutoSize = True
        Me.lblCoordinates.Location = New System.Drawing.Point(922, 11)
        Me.lblCoordinates.Name = "lblCoordinates"
        Me.lblCoordinates.Size = New System.Drawing.Size(68, 14)
        Me.lblCoordinates.TabIndex = 2
        Me.lblCoordinates.Text = "Coordinates:"
        '
        'lblBaseCoordinates
        '
        Me.lblBaseCoordinates.AutoSize = True
        Me.lblBaseCoordinates.Location = New System.Drawing.Point(987, 11)
        Me.lblBaseCoordinates.Name = "lblBaseCoordinates"
        Me.lblBaseCoordinates.Size = New System.Drawing.Size(68, 14)
        Me.lblBaseCoordinates.TabIndex = 3
        Me.lblBaseCoordinates.Text = "Coordinates:"
        '
        'lblNumFeatures
        '
        Me.lblNumFeatures.AutoSize = True
        Me.lblNumFeatures.Location = New System.Drawing.Point(766, 12)
        Me.lblNumFeatures.Name = "lblNumFeatures"
        Me.lblNumFeatures.Size = New System.Drawing.Size(81, 14)
        Me.lblNumFeatures.TabIndex = 4
        Me.lblNumFeatures.Text = "lblNumFeatures"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(1042, 685)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 23)
        Me.btnCancel.TabIndex = 116
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(1153, 685)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(105, 23)
        Me.btnApply.TabIndex = 115
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cmsFed
        '
        Me.cmsFed.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.cmsFed.Name = "cmsFed"
        Me.cmsFed.Size = New System.Drawing.Size(141, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem1.Text = "Set as Target"
        '
        'cmsFedOld
        '
        Me.cmsFedOld.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10})
        Me.cmsFedOld.Name = "cmsFed"
        Me.cmsFedOld.Size = New System.Drawing.Size(157, 114)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem6.Text = "Set as Target"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem7.Text = "Set No Damage"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem8.Text = "Set Destroyed"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem9.Text = "Set Damaged"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(156, 22)
        Me.ToolStripMenuItem10.Text = "Set Repaired"
        '
        'chbNr
        '
        Me.chbNr.AutoSize = True
        Me.chbNr.Location = New System.Drawing.Point(12, 645)
        Me.chbNr.Name = "chbNr"
        Me.chbNr.Size = New System.Drawing.Size(91, 18)
        Me.chbNr.TabIndex = 119
        Me.chbNr.Text = "Show Names"
        Me.chbNr.UseVisualStyleBackColor = True
        '
        'btnReloadFedInfo
        '
        Me.btnReloadFedInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReloadFedInfo.Location = New System.Drawing.Point(507, 618)
        Me.btnReloadFedInfo.Name = "btnReloadFedInfo"
        Me.btnReloadFedInfo.Size = New System.Drawing.Size(105, 23)
        Me.btnReloadFedInfo.TabIndex = 120
        Me.btnReloadFedInfo.Text = "Reload FedInfo"
        Me.btnReloadFedInfo.UseVisualStyleBackColor = True
        '
        'lblOrig
        '
        Me.lblOrig.AutoSize = True
        Me.lblOrig.Location = New System.Drawing.Point(187, 664)
        Me.lblOrig.Name = "lblOrig"
        Me.lblOrig.Size = New System.Drawing.Size(37, 14)
        Me.lblOrig.TabIndex = 121
        Me.lblOrig.Text = "lblOrig"
        Me.lblOrig.Visible = False
        '
        'lblMouse
        '
        Me.lblMouse.AutoSize = True
        Me.lblMouse.Location = New System.Drawing.Point(187, 682)
        Me.lblMouse.Name = "lblMouse"
        Me.lblMouse.Size = New System.Drawing.Size(49, 14)
        Me.lblMouse.TabIndex = 122
        Me.lblMouse.Text = "lblMouse"
        Me.lblMouse.Visible = False
        '
        'lblPos
        '
        Me.lblPos.AutoSize = True
        Me.lblPos.Location = New System.Drawing.Point(414, 649)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(35, 14)
        Me.lblPos.TabIndex = 123
        Me.lblPos.Text = "lblPos"
        Me.lblPos.Visible = False
        '
        'lblFeet
        '
        Me.lblFeet.AutoSize = True
        Me.lblFeet.Location = New System.Drawing.Point(414, 667)
        Me.lblFeet.Name = "lblFeet"
        Me.lblFeet.Size = New System.Drawing.Size(38, 14)
        Me.lblFeet.TabIndex = 124
        Me.lblFeet.Text = "lblFeet"
        Me.lblFeet.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Location = New System.Drawing.Point(42, 35)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(35, 14)
        Me.lblInfo.TabIndex = 125
        Me.lblInfo.Text = "lblInfo"
        '
        'lblOrg
        '
        Me.lblOrg.AutoSize = True
        Me.lblOrg.Location = New System.Drawing.Point(151, 664)
        Me.lblOrg.Name = "lblOrg"
        Me.lblOrg.Size = New System.Drawing.Size(30, 14)
        Me.lblOrg.TabIndex = 126
        Me.lblOrg.Text = "Orig:"
        Me.lblOrg.Visible = False
        '
        'lblM
        '
        Me.lblM.AutoSize = True
        Me.lblM.Location = New System.Drawing.Point(139, 682)
        Me.lblM.Name = "lblM"
        Me.lblM.Size = New System.Drawing.Size(42, 14)
        Me.lblM.TabIndex = 127
        Me.lblM.Text = "Mouse:"
        Me.lblM.Visible = False
        '
        'lblP
        '
        Me.lblP.AutoSize = True
        Me.lblP.Location = New System.Drawing.Point(380, 649)
        Me.lblP.Name = "lblP"
        Me.lblP.Size = New System.Drawing.Size(28, 14)
        Me.lblP.TabIndex = 128
        Me.lblP.Text = "Pos:"
        Me.lblP.Visible = False
        '
        'lblF
        '
        Me.lblF.AutoSize = True
        Me.lblF.Location = New System.Drawing.Point(377, 667)
        Me.lblF.Name = "lblF"
        Me.lblF.Size = New System.Drawing.Size(31, 14)
        Me.lblF.TabIndex = 129
        Me.lblF.Text = "Feet:"
        Me.lblF.Visible = False
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Location = New System.Drawing.Point(144, 648)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(37, 14)
        Me.lblZ.TabIndex = 131
        Me.lblZ.Text = "Zoom:"
        Me.lblZ.Visible = False
        '
        'lblZoom
        '
        Me.lblZoom.AutoSize = True
        Me.lblZoom.Location = New System.Drawing.Point(187, 648)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(44, 14)
        Me.lblZoom.TabIndex = 130
        Me.lblZoom.Text = "lblZoom"
        Me.lblZoom.Visible = False
        '
        'chbIgnore
        '
        Me.chbIgnore.AutoSize = True
        Me.chbIgnore.Checked = True
        Me.chbIgnore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbIgnore.Location = New System.Drawing.Point(12, 669)
        Me.chbIgnore.Name = "chbIgnore"
        Me.chbIgnore.Size = New System.Drawing.Size(92, 18)
        Me.chbIgnore.TabIndex = 132
        Me.chbIgnore.Text = "Cursor Ignore"
        Me.chbIgnore.UseVisualStyleBackColor = True
        Me.chbIgnore.Visible = False
        '
        'lblI
        '
        Me.lblI.AutoSize = True
        Me.lblI.Location = New System.Drawing.Point(368, 682)
        Me.lblI.Name = "lblI"
        Me.lblI.Size = New System.Drawing.Size(40, 14)
        Me.lblI.TabIndex = 134
        Me.lblI.Text = "Ignore:"
        Me.lblI.Visible = False
        '
        'lblIgnore
        '
        Me.lblIgnore.AutoSize = True
        Me.lblIgnore.Location = New System.Drawing.Point(405, 682)
        Me.lblIgnore.Name = "lblIgnore"
        Me.lblIgnore.Size = New System.Drawing.Size(47, 14)
        Me.lblIgnore.TabIndex = 133
        Me.lblIgnore.Text = "lblIgnore"
        Me.lblIgnore.Visible = False
        '
        'chbFill
        '
        Me.chbFill.AutoSize = True
        Me.chbFill.Checked = True
        Me.chbFill.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbFill.Location = New System.Drawing.Point(12, 621)
        Me.chbFill.Name = "chbFill"
        Me.chbFill.Size = New System.Drawing.Size(78, 18)
        Me.chbFill.TabIndex = 135
        Me.chbFill.Text = "Fill Objects"
        Me.chbFill.UseVisualStyleBackColor = True
        '
        'lblCurCoordinates
        '
        Me.lblCurCoordinates.AutoSize = True
        Me.lblCurCoordinates.Location = New System.Drawing.Point(106, 622)
        Me.lblCurCoordinates.Name = "lblCurCoordinates"
        Me.lblCurCoordinates.Size = New System.Drawing.Size(104, 14)
        Me.lblCurCoordinates.TabIndex = 137
        Me.lblCurCoordinates.Text = "Cursor Coordinates:"
        '
        'lblCurCoord
        '
        Me.lblCurCoord.AutoSize = True
        Me.lblCurCoord.Location = New System.Drawing.Point(206, 622)
        Me.lblCurCoord.Name = "lblCurCoord"
        Me.lblCurCoord.Size = New System.Drawing.Size(63, 14)
        Me.lblCurCoord.TabIndex = 136
        Me.lblCurCoord.Text = "lblCurCoord"
        '
        'lsbSelect
        '
        Me.lsbSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lsbSelect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsbSelect.ForeColor = System.Drawing.Color.White
        Me.lsbSelect.FormattingEnabled = True
        Me.lsbSelect.ItemHeight = 18
        Me.lsbSelect.Items.AddRange(New Object() {"Set as target"})
        Me.lsbSelect.Location = New System.Drawing.Point(129, 35)
        Me.lsbSelect.Name = "lsbSelect"
        Me.lsbSelect.Size = New System.Drawing.Size(107, 22)
        Me.lsbSelect.TabIndex = 172
        Me.lsbSelect.Visible = False
        '
        'btnReloadTiles
        '
        Me.btnReloadTiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReloadTiles.Location = New System.Drawing.Point(507, 678)
        Me.btnReloadTiles.Name = "btnReloadTiles"
        Me.btnReloadTiles.Size = New System.Drawing.Size(105, 21)
        Me.btnReloadTiles.TabIndex = 190
        Me.btnReloadTiles.Text = "Reload Tiles"
        Me.btnReloadTiles.UseVisualStyleBackColor = True
        '
        'chbTiles
        '
        Me.chbTiles.AutoSize = True
        Me.chbTiles.Checked = True
        Me.chbTiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbTiles.Location = New System.Drawing.Point(507, 655)
        Me.chbTiles.Name = "chbTiles"
        Me.chbTiles.Size = New System.Drawing.Size(80, 18)
        Me.chbTiles.TabIndex = 189
        Me.chbTiles.Text = "Show Tiles"
        Me.chbTiles.UseVisualStyleBackColor = True
        '
        'cntImageControl
        '
        Me.cntImageControl.BackColor = System.Drawing.Color.White
        Me.cntImageControl.Image = Nothing
        Me.cntImageControl.initialimage = Nothing
        Me.cntImageControl.Location = New System.Drawing.Point(12, 12)
        Me.cntImageControl.Name = "cntImageControl"
        Me.cntImageControl.Origin = New System.Drawing.Point(0, 0)
        Me.cntImageControl.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntImageControl.PanMode = True
        Me.cntImageControl.ScrollbarsVisible = False
        Me.cntImageControl.Size = New System.Drawing.Size(600, 600)
        Me.cntImageControl.StretchImageToFit = False
        Me.cntImageControl.TabIndex = 118
        Me.cntImageControl.ZoomFactor = 0.3369140625R
        Me.cntImageControl.ZoomOnMouseWheel = True
        '
        'fclsFed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1270, 724)
        Me.Controls.Add(Me.btnReloadTiles)
        Me.Controls.Add(Me.chbTiles)
        Me.Controls.Add(Me.lsbSelect)
        Me.Controls.Add(Me.lblCurCoord)
        Me.Controls.Add(Me.lblCurCoordinates)
        Me.Controls.Add(Me.chbFill)
        Me.Controls.Add(Me.chbIgnore)
        Me.Controls.Add(Me.lblZ)
        Me.Controls.Add(Me.lblZoom)
        Me.Controls.Add(Me.lblM)
        Me.Controls.Add(Me.lblOrg)
        Me.Controls.Add(Me.lblI)
        Me.Controls.Add(Me.lblF)
        Me.Controls.Add(Me.lblIgnore)
        Me.Controls.Add(Me.lblP)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblMouse)
        Me.Controls.Add(Me.lblOrig)
        Me.Controls.Add(Me.lblFeet)
        Me.Controls.Add(Me.lblPos)
        Me.Controls.Add(Me.btnReloadFedInfo)
        Me.Controls.Add(Me.chbNr)
        Me.Controls.Add(Me.cntImageControl)
        Me.Controls.Add(Me.dgvFed)
        Me.Controls.Add(Me.chbShowAll)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblCoordinates)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblBaseCoordinates)
        Me.Controls.Add(Me.lblNumFeatures)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsFed"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Info"
        CType(Me.dgvFed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFed.ResumeLayout(False)
        Me.cmsFedOld.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvFed As System.Windows.Forms.DataGridView
    Friend WithEvents chbShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblBaseCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblNumFeatures As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmsFed As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsFedOld As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cntImageControl As WeaponDeliveryPlanner.cntImageControl
    Friend WithEvents chbNr As System.Windows.Forms.CheckBox
    Friend WithEvents btnReloadFedInfo As System.Windows.Forms.Button
    Friend WithEvents lblOrig As System.Windows.Forms.Label
    Friend WithEvents lblMouse As System.Windows.Forms.Label
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents lblFeet As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblOrg As System.Windows.Forms.Label
    Friend WithEvents lblM As System.Windows.Forms.Label
    Friend WithEvents lblP As System.Windows.Forms.Label
    Friend WithEvents lblF As System.Windows.Forms.Label
    Friend WithEvents lblZ As System.Windows.Forms.Label
    Friend WithEvents lblZoom As System.Windows.Forms.Label
    Friend WithEvents chbIgnore As System.Windows.Forms.CheckBox
    Friend WithEvents lblI As System.Windows.Forms.Label
    Friend WithEvents lblIgnore As System.Windows.Forms.Label
    Friend WithEvents chbFill As System.Windows.Forms.CheckBox
    Friend WithEvents lblCurCoordinates As System.Windows.Forms.Label
    Friend WithEvents lblCurCoord As System.Windows.Forms.Label
    Friend WithEvents lsbSelect As System.Windows.Forms.ListBox
    Friend WithEvents btnReloadTiles As System.Windows.Forms.Button
    Friend WithEvents chbTiles As System.Windows.Forms.CheckBox
End Class
