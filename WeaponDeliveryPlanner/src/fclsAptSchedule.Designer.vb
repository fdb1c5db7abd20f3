<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAptSchedule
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
        Me.pnlSchedule = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSaveJpg = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'pnlSchedule
        '
        Me.pnlSchedule.BackColor = System.Drawing.Color.White
        Me.pnlSchedule.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSchedule.Location = New System.Drawing.Point(12, 13)
        Me.pnlSchedule.Name = "pnlSchedule"
        Me.pnlSchedule.Size = New System.Drawing.Size(450, 675)
        Me.pnlSchedule.TabIndex = 501
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(387, 694)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 502
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveJpg
        '
        Me.btnSaveJpg.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSaveJpg.Location = New System.Drawing.Point(12, 694)
        Me.btnSaveJpg.Name = "btnSaveJpg"
        Me.btnSaveJpg.Size = New System.Drawing.Size(118, 24)
        Me.btnSaveJpg.TabIndex = 503
        Me.btnSaveJpg.Text = "Save JPG"
        Me.btnSaveJpg.UseVisualStyleBackColor = True
        '
        'fclsAptSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 726)
        Me.Controls.Add(Me.btnSaveJpg)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pnlSchedule)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsAptSchedule"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Airport Schedule"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSchedule As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveJpg As System.Windows.Forms.Button
End Class
