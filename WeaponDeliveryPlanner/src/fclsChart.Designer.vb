<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.ttpChart = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAgc = New System.Windows.Forms.Button()
        Me.btnApc1 = New System.Windows.Forms.Button()
        Me.btnApc2 = New System.Windows.Forms.Button()
        Me.btnApc3 = New System.Windows.Forms.Button()
        Me.btnApc4 = New System.Windows.Forms.Button()
        Me.cntChart = New WeaponDeliveryPlanner.cntImageControl()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(635, 911)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(63, 30)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblFile
        '
        Me.lblFile.ForeColor = System.Drawing.Color.White
        Me.lblFile.Location = New System.Drawing.Point(12, 918)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(166, 13)
        Me.lblFile.TabIndex = 2
        Me.lblFile.Text = "Click HERE for file location"
        '
        'btnAgc
        '
        Me.btnAgc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgc.Location = New System.Drawing.Point(207, 911)
        Me.btnAgc.Name = "btnAgc"
        Me.btnAgc.Size = New System.Drawing.Size(63, 30)
        Me.btnAgc.TabIndex = 484
        Me.btnAgc.Text = "AGC"
        Me.btnAgc.UseVisualStyleBackColor = True
        '
        'btnApc1
        '
        Me.btnApc1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApc1.Location = New System.Drawing.Point(305, 911)
        Me.btnApc1.Name = "btnApc1"
        Me.btnApc1.Size = New System.Drawing.Size(72, 30)
        Me.btnApc1.TabIndex = 485
        Me.btnApc1.Text = "APC 1"
        Me.btnApc1.UseVisualStyleBackColor = True
        '
        'btnApc2
        '
        Me.btnApc2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApc2.Location = New System.Drawing.Point(383, 911)
        Me.btnApc2.Name = "btnApc2"
        Me.btnApc2.Size = New System.Drawing.Size(72, 30)
        Me.btnApc2.TabIndex = 486
        Me.btnApc2.Text = "APC 2"
        Me.btnApc2.UseVisualStyleBackColor = True
        '
        'btnApc3
        '
        Me.btnApc3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApc3.Location = New System.Drawing.Point(461, 911)
        Me.btnApc3.Name = "btnApc3"
        Me.btnApc3.Size = New System.Drawing.Size(72, 30)
        Me.btnApc3.TabIndex = 487
        Me.btnApc3.Text = "APC 3"
        Me.btnApc3.UseVisualStyleBackColor = True
        '
        'btnApc4
        '
        Me.btnApc4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApc4.Location = New System.Drawing.Point(539, 911)
        Me.btnApc4.Name = "btnApc4"
        Me.btnApc4.Size = New System.Drawing.Size(72, 30)
        Me.btnApc4.TabIndex = 488
        Me.btnApc4.Text = "APC 4"
        Me.btnApc4.UseVisualStyleBackColor = True
        '
        'cntChart
        '
        Me.cntChart.Image = Nothing
        Me.cntChart.initialimage = Nothing
        Me.cntChart.Location = New System.Drawing.Point(7, 4)
        Me.cntChart.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.cntChart.Name = "cntChart"
        Me.cntChart.Origin = New System.Drawing.Point(0, 0)
        Me.cntChart.PanButton = System.Windows.Forms.MouseButtons.Left
        Me.cntChart.PanMode = True
        Me.cntChart.ScrollbarsVisible = False
        Me.cntChart.Size = New System.Drawing.Size(690, 898)
        Me.cntChart.StretchImageToFit = False
        Me.cntChart.TabIndex = 483
        Me.cntChart.ZoomFactor = 0.3369140625R
        Me.cntChart.ZoomOnMouseWheel = True
        '
        'fclsChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(710, 950)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnApc4)
        Me.Controls.Add(Me.btnApc3)
        Me.Controls.Add(Me.btnApc2)
        Me.Controls.Add(Me.btnApc1)
        Me.Controls.Add(Me.btnAgc)
        Me.Controls.Add(Me.cntChart)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblFile)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.KeyPreview = True
        Me.Name = "fclsChart"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents ttpChart As System.Windows.Forms.ToolTip
    Friend WithEvents cntChart As WeaponDeliveryPlanner.cntImageControl
    Friend WithEvents btnAgc As System.Windows.Forms.Button
    Friend WithEvents btnApc1 As System.Windows.Forms.Button
    Friend WithEvents btnApc2 As System.Windows.Forms.Button
    Friend WithEvents btnApc3 As System.Windows.Forms.Button
    Friend WithEvents btnApc4 As System.Windows.Forms.Button

End Class
