<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsPackageNr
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
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtPackageNr = New System.Windows.Forms.TextBox()
        Me.lblExplenation2 = New System.Windows.Forms.Label()
        Me.lblExplenation1 = New System.Windows.Forms.Label()
        Me.txtMissionName = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Location = New System.Drawing.Point(87, 9)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(225, 18)
        Me.lblTitel.TabIndex = 13
        Me.lblTitel.Text = "Mission Name and Package Nr"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(211, 187)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 31)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(302, 187)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 31)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtPackageNr
        '
        Me.txtPackageNr.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackageNr.Location = New System.Drawing.Point(156, 140)
        Me.txtPackageNr.Name = "txtPackageNr"
        Me.txtPackageNr.Size = New System.Drawing.Size(87, 32)
        Me.txtPackageNr.TabIndex = 2
        '
        'lblExplenation2
        '
        Me.lblExplenation2.AutoSize = True
        Me.lblExplenation2.ForeColor = System.Drawing.Color.White
        Me.lblExplenation2.Location = New System.Drawing.Point(144, 115)
        Me.lblExplenation2.Name = "lblExplenation2"
        Me.lblExplenation2.Size = New System.Drawing.Size(110, 13)
        Me.lblExplenation2.TabIndex = 15
        Me.lblExplenation2.Text = "Enter the Package Nr"
        '
        'lblExplenation1
        '
        Me.lblExplenation1.AutoSize = True
        Me.lblExplenation1.ForeColor = System.Drawing.Color.White
        Me.lblExplenation1.Location = New System.Drawing.Point(141, 40)
        Me.lblExplenation1.Name = "lblExplenation1"
        Me.lblExplenation1.Size = New System.Drawing.Size(117, 13)
        Me.lblExplenation1.TabIndex = 17
        Me.lblExplenation1.Text = "Enter the Mission name"
        '
        'txtMissionName
        '
        Me.txtMissionName.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMissionName.Location = New System.Drawing.Point(12, 65)
        Me.txtMissionName.Name = "txtMissionName"
        Me.txtMissionName.Size = New System.Drawing.Size(375, 32)
        Me.txtMissionName.TabIndex = 1
        '
        'fclsPackageNr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(399, 230)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblExplenation1)
        Me.Controls.Add(Me.txtMissionName)
        Me.Controls.Add(Me.lblExplenation2)
        Me.Controls.Add(Me.txtPackageNr)
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "fclsPackageNr"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtPackageNr As System.Windows.Forms.TextBox
    Friend WithEvents lblExplenation2 As System.Windows.Forms.Label
    Friend WithEvents lblExplenation1 As System.Windows.Forms.Label
    Friend WithEvents txtMissionName As System.Windows.Forms.TextBox

End Class
