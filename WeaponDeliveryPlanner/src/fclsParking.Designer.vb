<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsParking
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvParking = New System.Windows.Forms.DataGridView()
        Me.clmNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmNorth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmEast = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeetX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFeetY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numRwy = New System.Windows.Forms.NumericUpDown()
        Me.lblRunway = New System.Windows.Forms.Label()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lblHdg = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblRwyName = New System.Windows.Forms.Label()
        Me.chbColorSpots = New System.Windows.Forms.CheckBox()
        Me.chbFullRwyInView = New System.Windows.Forms.CheckBox()
        Me.chbAllTaxiways = New System.Windows.Forms.CheckBox()
        Me.chbDrawFeatures = New System.Windows.Forms.CheckBox()
        Me.chbParkingSpots = New System.Windows.Forms.CheckBox()
        Me.chbHeliSpots = New System.Windows.Forms.CheckBox()
        Me.chbTaxiLetter = New System.Windows.Forms.CheckBox()
        Me.chbRoundUp = New System.Windows.Forms.CheckBox()
        Me.chbRoundDown = New System.Windows.Forms.CheckBox()
        Me.chbAtcBox = New System.Windows.Forms.CheckBox()
        Me.btnSaveAllApts = New System.Windows.Forms.Button()
        Me.lblScalling = New System.Windows.Forms.Label()
        Me.numScalling = New System.Windows.Forms.NumericUpDown()
        Me.cntParking = New WeaponDeliveryPlanner.cntImageControl()
        CType(Me.dgvParking, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRwy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numScalling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvParking
        '
        Me.dgvParking.AllowUserToAddRows = False
        Me.dgvParking.AllowUserToDeleteRows = False
        Me.dgvParking.AllowUserToResizeColumns = False
        Me.dgvParking.AllowUserToResizeRows = False
        Me.dgvParking.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvParking.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmNr, Me.clmType, Me.clmGroup, Me.clmNorth, Me.clmEast, Me.clmFeetX, Me.clmFeetY})
        Me.dgvParking.Location = New System.Drawing.Point(10, 77)
        Me.dgvParking.Name = "dgvParking"
        Me.dgvParking.RowHeadersVisible = False
        Me.dgvParking.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvParking.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvParking.Size = New System.Drawing.Size(445, 675)
        Me.dgvParking.TabIndex = 0
        '
        'clmNr
        '
        Me.clmNr.HeaderText = "Nr"
        Me.clmNr.Name = "clmNr"
        Me.clmNr.Width = 30
        '
        'clmType
        '
        Me.clmType.HeaderText = "Type"
        Me.clmType.Name = "clmType"
        Me.clmType.Width = 40
        '
        'clmGroup
        '
        Me.clmGroup.HeaderText = "Grp"
        Me.clmGroup.Name = "clmGroup"
        Me.clmGroup.Width = 50
        '
        'clmNorth
        '
        Me.clmNorth.HeaderText = "North"
        Me.clmNorth.Name = "clmNorth"
        Me.clmNorth.Width = 80
        '
        'clmEast
        '
        Me.clmEast.HeaderText = "East"
        Me.clmEast.Name = "clmEast"
        Me.clmEast.Width = 80
        '
        'clmFeetX
        '
        Me.clmFeetX.HeaderText = "FeetX"
        Me.clmFeetX.Name = "clmFeetX"
        Me.clmFeetX.Width = 80
        '
        'clmFeetY
        '
        Me.clmFeetY.HeaderText = "FeetY"
        Me.clmFeetY.Name = "clmFeetY"
        Me.clmFeetY.Width = 80
        '
        'numRwy
        '
        Me.numRwy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRwy.Location = New System.Drawing.Point(47, 21)
        Me.numRwy.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numRwy.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRwy.Name = "numRwy"
        Me.numRwy.Size = New System.Drawing.Size(45, 26)
        Me.numRwy.TabIndex = 1
        Me.numRwy.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblRunway
        '
        Me.lblRunway.Location = New System.Drawing.Point(11, 26)
        Me.lblRunway.Name = "lblRunway"
        Me.lblRunway.Size = New System.Drawing.Size(34, 18)
        Me.lblRunway.TabIndex = 2
        Me.lblRunway.Text = "RWY"
        Me.lblRunway.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHeading
        '
        Me.lblHeading.Location = New System.Drawing.Point(140, 26)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(38, 14)
        Me.lblHeading.TabIndex = 3
        Me.lblHeading.Text = "Hdg"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHdg
        '
        Me.lblHdg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdg.Location = New System.Drawing.Point(184, 24)
        Me.lblHdg.Name = "lblHdg"
        Me.lblHdg.Size = New System.Drawing.Size(56, 21)
        Me.lblHdg.TabIndex = 4
        Me.lblHdg.Text = "360.9"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(1267, 772)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(10, 772)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(108, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save PIcture"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblRwyName
        '
        Me.lblRwyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRwyName.Location = New System.Drawing.Point(96, 24)
        Me.lblRwyName.Name = "lblRwyName"
        Me.lblRwyName.Size = New System.Drawing.Size(53, 21)
        Me.lblRwyName.TabIndex = 8
        Me.lblRwyName.Text = "360"
        '
        'chbColorSpots
        '
        Me.chbColorSpots.AutoSize = True
        Me.chbColorSpots.Checked = True
        Me.chbColorSpots.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbColorSpots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbColorSpots.Location = New System.Drawing.Point(358, 39)
        Me.chbColorSpots.Margin = New System.Windows.Forms.Padding(2)
        Me.chbColorSpots.Name = "chbColorSpots"
        Me.chbColorSpots.Size = New System.Drawing.Size(129, 21)
        Me.chbColorSpots.TabIndex = 9
        Me.chbColorSpots.Text = "Colored Spots"
        Me.chbColorSpots.UseVisualStyleBackColor = True
        '
        'chbFullRwyInView
        '
        Me.chbFullRwyInView.AutoSize = True
        Me.chbFullRwyInView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbFullRwyInView.Location = New System.Drawing.Point(902, 14)
        Me.chbFullRwyInView.Margin = New System.Windows.Forms.Padding(2)
        Me.chbFullRwyInView.Name = "chbFullRwyInView"
        Me.chbFullRwyInView.Size = New System.Drawing.Size(138, 21)
        Me.chbFullRwyInView.TabIndex = 10
        Me.chbFullRwyInView.Text = "Full Apt in View"
        Me.chbFullRwyInView.UseVisualStyleBackColor = True
        '
        'chbAllTaxiways
        '
        Me.chbAllTaxiways.AutoSize = True
        Me.chbAllTaxiways.Checked = True
        Me.chbAllTaxiways.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAllTaxiways.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAllTaxiways.Location = New System.Drawing.Point(618, 14)
        Me.chbAllTaxiways.Margin = New System.Windows.Forms.Padding(2)
        Me.chbAllTaxiways.Name = "chbAllTaxiways"
        Me.chbAllTaxiways.Size = New System.Drawing.Size(115, 21)
        Me.chbAllTaxiways.TabIndex = 11
        Me.chbAllTaxiways.Text = "All Taxiways"
        Me.chbAllTaxiways.UseVisualStyleBackColor = True
        '
        'chbDrawFeatures
        '
        Me.chbDrawFeatures.AutoSize = True
        Me.chbDrawFeatures.Checked = True
        Me.chbDrawFeatures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbDrawFeatures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbDrawFeatures.Location = New System.Drawing.Point(750, 14)
        Me.chbDrawFeatures.Margin = New System.Windows.Forms.Padding(2)
        Me.chbDrawFeatures.Name = "chbDrawFeatures"
        Me.chbDrawFeatures.Size = New System.Drawing.Size(132, 21)
        Me.chbDrawFeatures.TabIndex = 12
        Me.chbDrawFeatures.Text = "Draw Features"
        Me.chbDrawFeatures.UseVisualStyleBackColor = True
        '
        'chbParkingSpots
        '
        Me.chbParkingSpots.AutoSize = True
        Me.chbParkingSpots.Checked = True
        Me.chbParkingSpots.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbParkingSpots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbParkingSpots.Location = New System.Drawing.Point(358, 14)
        Me.chbParkingSpots.Margin = New System.Windows.Forms.Padding(2)
        Me.chbParkingSpots.Name = "chbParkingSpots"
        Me.chbParkingSpots.Size = New System.Drawing.Size(128, 21)
        Me.chbParkingSpots.TabIndex = 13
        Me.chbParkingSpots.Text = "Parking Spots"
        Me.chbParkingSpots.UseVisualStyleBackColor = True
        '
        'chbHeliSpots
        '
        Me.chbHeliSpots.AutoSize = True
        Me.chbHeliSpots.Checked = True
        Me.chbHeliSpots.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbHeliSpots.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbHeliSpots.Location = New System.Drawing.Point(499, 14)
        Me.chbHeliSpots.Margin = New System.Windows.Forms.Padding(2)
        Me.chbHeliSpots.Name = "chbHeliSpots"
        Me.chbHeliSpots.Size = New System.Drawing.Size(101, 21)
        Me.chbHeliSpots.TabIndex = 14
        Me.chbHeliSpots.Text = "Heli Spots"
        Me.chbHeliSpots.UseVisualStyleBackColor = True
        '
        'chbTaxiLetter
        '
        Me.chbTaxiLetter.AutoSize = True
        Me.chbTaxiLetter.Checked = True
        Me.chbTaxiLetter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbTaxiLetter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbTaxiLetter.Location = New System.Drawing.Point(618, 37)
        Me.chbTaxiLetter.Margin = New System.Windows.Forms.Padding(2)
        Me.chbTaxiLetter.Name = "chbTaxiLetter"
        Me.chbTaxiLetter.Size = New System.Drawing.Size(103, 21)
        Me.chbTaxiLetter.TabIndex = 15
        Me.chbTaxiLetter.Text = "Twy Letter"
        Me.chbTaxiLetter.UseVisualStyleBackColor = True
        '
        'chbRoundUp
        '
        Me.chbRoundUp.AutoSize = True
        Me.chbRoundUp.Location = New System.Drawing.Point(255, 14)
        Me.chbRoundUp.Name = "chbRoundUp"
        Me.chbRoundUp.Size = New System.Drawing.Size(75, 17)
        Me.chbRoundUp.TabIndex = 17
        Me.chbRoundUp.Text = "Round Up"
        Me.chbRoundUp.UseVisualStyleBackColor = True
        '
        'chbRoundDown
        '
        Me.chbRoundDown.AutoSize = True
        Me.chbRoundDown.Location = New System.Drawing.Point(255, 39)
        Me.chbRoundDown.Name = "chbRoundDown"
        Me.chbRoundDown.Size = New System.Drawing.Size(89, 17)
        Me.chbRoundDown.TabIndex = 18
        Me.chbRoundDown.Text = "Round Down"
        Me.chbRoundDown.UseVisualStyleBackColor = True
        '
        'chbAtcBox
        '
        Me.chbAtcBox.AutoSize = True
        Me.chbAtcBox.Checked = True
        Me.chbAtcBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAtcBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.857143!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbAtcBox.Location = New System.Drawing.Point(750, 39)
        Me.chbAtcBox.Margin = New System.Windows.Forms.Padding(2)
        Me.chbAtcBox.Name = "chbAtcBox"
        Me.chbAtcBox.Size = New System.Drawing.Size(88, 21)
        Me.chbAtcBox.TabIndex = 19
        Me.chbAtcBox.Text = "ATC Box"
        Me.chbAtcBox.UseVisualStyleBackColor = True
        '
        'btnSaveAllApts
        '
        Me.btnSaveAllApts.Location = New System.Drawing.Point(203, 772)
        Me.btnSaveAllApts.Name = "btnSaveAllApts"
        Me.btnSaveAllApts.Size = New System.Drawing.Size(108, 23)
        Me.btnSaveAllApts.TabIndex = 20
        Me.btnSaveAllApts.Text = "Save All Apts"
        Me.btnSaveAllApts.UseVisualStyleBackColor = True
        Me.btnSaveAllApts.Visible = False
        '
        'lblScalling
        '
        Me.lblScalling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScalling.Location = New System.Drawing.Point(953, 44)
        Me.lblScalling.Name = "lblScalling"
        Me.lblScalling.Size = New System.Drawing.Size(65, 18)
        Me.lblScalling.TabIndex = 22
        Me.lblScalling.Text = "Scalling"
        '
        'numScalling
        '
        Me.numScalling.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numScalling.Location = New System.Drawing.Point(902, 39)
        Me.numScalling.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numScalling.Name = "numScalling"
        Me.numScalling.Size = New System.Drawing.Size(45, 26)
        Me.numScalling.TabIndex = 21
        Me.numScalling.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cntParking
        '
        Me.cntParking.Image = Nothing
        Me.cntParking.initialimage = Nothing
        Me.cntParking.Location = New System.Drawing.Point(464, 77)
        Me.cntParking.Margin = New System.Windows.Forms.Padding(6)
        Me.cntParking.Name = "cntParking"
        Me.cntParking.Origin = New System.Drawing.Point(0, 0)
        Me.cntParking.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntParking.PanMode = True
        Me.cntParking.ScrollbarsVisible = False
        Me.cntParking.Size = New System.Drawing.Size(878, 675)
        Me.cntParking.StretchImageToFit = False
        Me.cntParking.TabIndex = 5
        Me.cntParking.ZoomFactor = 0.29296875R
        Me.cntParking.ZoomOnMouseWheel = True
        '
        'fclsParking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1365, 807)
        Me.Controls.Add(Me.lblScalling)
        Me.Controls.Add(Me.numScalling)
        Me.Controls.Add(Me.btnSaveAllApts)
        Me.Controls.Add(Me.chbAtcBox)
        Me.Controls.Add(Me.chbRoundDown)
        Me.Controls.Add(Me.chbRoundUp)
        Me.Controls.Add(Me.chbTaxiLetter)
        Me.Controls.Add(Me.chbHeliSpots)
        Me.Controls.Add(Me.chbParkingSpots)
        Me.Controls.Add(Me.chbDrawFeatures)
        Me.Controls.Add(Me.chbAllTaxiways)
        Me.Controls.Add(Me.chbFullRwyInView)
        Me.Controls.Add(Me.chbColorSpots)
        Me.Controls.Add(Me.lblRwyName)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.dgvParking)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cntParking)
        Me.Controls.Add(Me.lblHdg)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblRunway)
        Me.Controls.Add(Me.numRwy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsParking"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Airport Parking"
        CType(Me.dgvParking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRwy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numScalling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvParking As System.Windows.Forms.DataGridView
    Friend WithEvents numRwy As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRunway As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblHdg As System.Windows.Forms.Label
    Friend WithEvents cntParking As cntImageControl
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblRwyName As System.Windows.Forms.Label
    Friend WithEvents chbColorSpots As System.Windows.Forms.CheckBox
    Friend WithEvents chbFullRwyInView As System.Windows.Forms.CheckBox
    Friend WithEvents chbAllTaxiways As System.Windows.Forms.CheckBox
    Friend WithEvents chbDrawFeatures As System.Windows.Forms.CheckBox
    Friend WithEvents chbParkingSpots As System.Windows.Forms.CheckBox
    Friend WithEvents chbHeliSpots As System.Windows.Forms.CheckBox
    Friend WithEvents chbTaxiLetter As System.Windows.Forms.CheckBox
    Friend WithEvents clmNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmNorth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmEast As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeetX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmFeetY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chbRoundUp As System.Windows.Forms.CheckBox
    Friend WithEvents chbRoundDown As System.Windows.Forms.CheckBox
    Friend WithEvents chbAtcBox As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveAllApts As System.Windows.Forms.Button
    Friend WithEvents lblScalling As System.Windows.Forms.Label
    Friend WithEvents numScalling As System.Windows.Forms.NumericUpDown
End Class
