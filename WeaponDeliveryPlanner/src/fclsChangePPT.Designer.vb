<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangePPT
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPPT = New System.Windows.Forms.Label()
        Me.mxtPPT_N = New System.Windows.Forms.MaskedTextBox()
        Me.mxtPPT_E = New System.Windows.Forms.MaskedTextBox()
        Me.lblElv = New System.Windows.Forms.Label()
        Me.mxtPPT_elv = New System.Windows.Forms.MaskedTextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.cboName = New System.Windows.Forms.ComboBox()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.txtRange = New System.Windows.Forms.TextBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPPT
        '
        Me.lblPPT.AutoSize = True
        Me.lblPPT.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPT.ForeColor = System.Drawing.Color.White
        Me.lblPPT.Location = New System.Drawing.Point(12, 20)
        Me.lblPPT.Name = "lblPPT"
        Me.lblPPT.TabIndex = 0
        Me.lblPPT.Text = "PPT:"
        '
        'mxtPPT_N
        '
        Me.mxtPPT_N.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtPPT_N.Location = New System.Drawing.Point(100, 16)
        Me.mxtPPT_N.Mask = "00,00.000"
        Me.mxtPPT_N.Name = "mxtPPT_N"
        Me.mxtPPT_N.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtPPT_N.Size = New System.Drawing.Size(100, 26)
        Me.mxtPPT_N.TabIndex = 1
        Me.mxtPPT_N.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mxtPPT_E
        '
        Me.mxtPPT_E.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtPPT_E.Location = New System.Drawing.Point(210, 16)
        Me.mxtPPT_E.Mask = "000,00.000"
        Me.mxtPPT_E.Name = "mxtPPT_E"
        Me.mxtPPT_E.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.mxtPPT_E.Size = New System.Drawing.Size(110, 26)
        Me.mxtPPT_E.TabIndex = 2
        Me.mxtPPT_E.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'lblElv
        '
        Me.lblElv.AutoSize = True
        Me.lblElv.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElv.ForeColor = System.Drawing.Color.White
        Me.lblElv.Location = New System.Drawing.Point(330, 20)
        Me.lblElv.Name = "lblElv"
        Me.lblElv.TabIndex = 3
        Me.lblElv.Text = "Elv:"
        '
        'mxtPPT_elv
        '
        Me.mxtPPT_elv.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mxtPPT_elv.Location = New System.Drawing.Point(370, 16)
        Me.mxtPPT_elv.Mask = "00000"
        Me.mxtPPT_elv.Name = "mxtPPT_elv"
        Me.mxtPPT_elv.Size = New System.Drawing.Size(60, 26)
        Me.mxtPPT_elv.TabIndex = 4
        Me.mxtPPT_elv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(12, 64)
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "Threat:"
        '
        'cboName
        '
        Me.cboName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName.Location = New System.Drawing.Point(100, 60)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(220, 26)
        Me.cboName.TabIndex = 6
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.ForeColor = System.Drawing.Color.White
        Me.lblRange.Location = New System.Drawing.Point(330, 64)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.TabIndex = 7
        Me.lblRange.Text = "Rng:"
        '
        'txtRange
        '
        Me.txtRange.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRange.Location = New System.Drawing.Point(370, 60)
        Me.txtRange.Name = "txtRange"
        Me.txtRange.Size = New System.Drawing.Size(60, 26)
        Me.txtRange.TabIndex = 8
        Me.txtRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnApply
        '
        Me.btnApply.BackColor = System.Drawing.Color.Silver
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(338, 110)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(102, 42)
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Silver
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(226, 110)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(102, 42)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.Silver
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(12, 110)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(102, 42)
        Me.btnClear.TabIndex = 30
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'fclsChangePPT
        '
        Me.AcceptButton = Me.btnApply
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(452, 164)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.txtRange)
        Me.Controls.Add(Me.lblRange)
        Me.Controls.Add(Me.cboName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.mxtPPT_elv)
        Me.Controls.Add(Me.lblElv)
        Me.Controls.Add(Me.mxtPPT_E)
        Me.Controls.Add(Me.mxtPPT_N)
        Me.Controls.Add(Me.lblPPT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "fclsChangePPT"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPPT As System.Windows.Forms.Label
    Friend WithEvents mxtPPT_N As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mxtPPT_E As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblElv As System.Windows.Forms.Label
    Friend WithEvents mxtPPT_elv As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents txtRange As System.Windows.Forms.TextBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
End Class
