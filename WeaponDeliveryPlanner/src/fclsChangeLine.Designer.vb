<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsChangeLine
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
        Me.lblLine = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cboArea1 = New System.Windows.Forms.ComboBox()
        Me.lblLine1 = New System.Windows.Forms.Label()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.cboArea2 = New System.Windows.Forms.ComboBox()
        Me.lblLine3 = New System.Windows.Forms.Label()
        Me.cboArea3 = New System.Windows.Forms.ComboBox()
        Me.lblLine4 = New System.Windows.Forms.Label()
        Me.cboArea4 = New System.Windows.Forms.ComboBox()
        Me.btnClearLine1 = New System.Windows.Forms.Button()
        Me.btnClearLine2 = New System.Windows.Forms.Button()
        Me.btnClearLine3 = New System.Windows.Forms.Button()
        Me.btnClearLine4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblLine
        '
        Me.lblLine.AutoSize = True
        Me.lblLine.BackColor = System.Drawing.Color.Transparent
        Me.lblLine.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine.ForeColor = System.Drawing.Color.White
        Me.lblLine.Location = New System.Drawing.Point(106, 32)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(140, 24)
        Me.lblLine.TabIndex = 196
        Me.lblLine.Text = "Change Area"
        '
        'btnApply
        '
        Me.btnApply.BackColor = System.Drawing.Color.Silver
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.ForeColor = System.Drawing.Color.Black
        Me.btnApply.Location = New System.Drawing.Point(212, 204)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(102, 45)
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
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(105, 204)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(102, 45)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'cboArea1
        '
        Me.cboArea1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArea1.IntegralHeight = False
        Me.cboArea1.Location = New System.Drawing.Point(92, 72)
        Me.cboArea1.MaxDropDownItems = 16
        Me.cboArea1.Name = "cboArea1"
        Me.cboArea1.Size = New System.Drawing.Size(141, 27)
        Me.cboArea1.TabIndex = 1
        '
        'lblLine1
        '
        Me.lblLine1.AutoSize = True
        Me.lblLine1.BackColor = System.Drawing.Color.Transparent
        Me.lblLine1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine1.ForeColor = System.Drawing.Color.White
        Me.lblLine1.Location = New System.Drawing.Point(35, 75)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(55, 19)
        Me.lblLine1.TabIndex = 204
        Me.lblLine1.Text = "Line 1"
        '
        'lblLine2
        '
        Me.lblLine2.AutoSize = True
        Me.lblLine2.BackColor = System.Drawing.Color.Transparent
        Me.lblLine2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine2.ForeColor = System.Drawing.Color.White
        Me.lblLine2.Location = New System.Drawing.Point(35, 105)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(55, 19)
        Me.lblLine2.TabIndex = 206
        Me.lblLine2.Text = "Line 2"
        '
        'cboArea2
        '
        Me.cboArea2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArea2.FormattingEnabled = True
        Me.cboArea2.IntegralHeight = False
        Me.cboArea2.Location = New System.Drawing.Point(92, 101)
        Me.cboArea2.MaxDropDownItems = 16
        Me.cboArea2.Name = "cboArea2"
        Me.cboArea2.Size = New System.Drawing.Size(141, 27)
        Me.cboArea2.TabIndex = 3
        '
        'lblLine3
        '
        Me.lblLine3.AutoSize = True
        Me.lblLine3.BackColor = System.Drawing.Color.Transparent
        Me.lblLine3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine3.ForeColor = System.Drawing.Color.White
        Me.lblLine3.Location = New System.Drawing.Point(35, 133)
        Me.lblLine3.Name = "lblLine3"
        Me.lblLine3.Size = New System.Drawing.Size(55, 19)
        Me.lblLine3.TabIndex = 208
        Me.lblLine3.Text = "Line 3"
        '
        'cboArea3
        '
        Me.cboArea3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArea3.FormattingEnabled = True
        Me.cboArea3.IntegralHeight = False
        Me.cboArea3.Location = New System.Drawing.Point(92, 130)
        Me.cboArea3.MaxDropDownItems = 16
        Me.cboArea3.Name = "cboArea3"
        Me.cboArea3.Size = New System.Drawing.Size(141, 27)
        Me.cboArea3.TabIndex = 5
        '
        'lblLine4
        '
        Me.lblLine4.AutoSize = True
        Me.lblLine4.BackColor = System.Drawing.Color.Transparent
        Me.lblLine4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine4.ForeColor = System.Drawing.Color.White
        Me.lblLine4.Location = New System.Drawing.Point(35, 163)
        Me.lblLine4.Name = "lblLine4"
        Me.lblLine4.Size = New System.Drawing.Size(55, 19)
        Me.lblLine4.TabIndex = 210
        Me.lblLine4.Text = "Line 4"
        '
        'cboArea4
        '
        Me.cboArea4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArea4.FormattingEnabled = True
        Me.cboArea4.IntegralHeight = False
        Me.cboArea4.Location = New System.Drawing.Point(92, 159)
        Me.cboArea4.MaxDropDownItems = 16
        Me.cboArea4.Name = "cboArea4"
        Me.cboArea4.Size = New System.Drawing.Size(141, 27)
        Me.cboArea4.TabIndex = 7
        '
        'btnClearLine1
        '
        Me.btnClearLine1.Location = New System.Drawing.Point(239, 71)
        Me.btnClearLine1.Name = "btnClearLine1"
        Me.btnClearLine1.Size = New System.Drawing.Size(75, 27)
        Me.btnClearLine1.TabIndex = 2
        Me.btnClearLine1.Text = "Clear Line"
        Me.btnClearLine1.UseVisualStyleBackColor = True
        '
        'btnClearLine2
        '
        Me.btnClearLine2.Location = New System.Drawing.Point(239, 100)
        Me.btnClearLine2.Name = "btnClearLine2"
        Me.btnClearLine2.Size = New System.Drawing.Size(75, 27)
        Me.btnClearLine2.TabIndex = 4
        Me.btnClearLine2.Text = "Clear Line"
        Me.btnClearLine2.UseVisualStyleBackColor = True
        '
        'btnClearLine3
        '
        Me.btnClearLine3.Location = New System.Drawing.Point(239, 129)
        Me.btnClearLine3.Name = "btnClearLine3"
        Me.btnClearLine3.Size = New System.Drawing.Size(75, 27)
        Me.btnClearLine3.TabIndex = 6
        Me.btnClearLine3.Text = "Clear Line"
        Me.btnClearLine3.UseVisualStyleBackColor = True
        '
        'btnClearLine4
        '
        Me.btnClearLine4.Location = New System.Drawing.Point(239, 159)
        Me.btnClearLine4.Name = "btnClearLine4"
        Me.btnClearLine4.Size = New System.Drawing.Size(75, 27)
        Me.btnClearLine4.TabIndex = 8
        Me.btnClearLine4.Text = "Clear Line"
        Me.btnClearLine4.UseVisualStyleBackColor = True
        '
        'fclsChangeLine
        '
        Me.AcceptButton = Me.btnApply
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(340, 266)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClearLine4)
        Me.Controls.Add(Me.btnClearLine3)
        Me.Controls.Add(Me.btnClearLine2)
        Me.Controls.Add(Me.btnClearLine1)
        Me.Controls.Add(Me.lblLine4)
        Me.Controls.Add(Me.cboArea4)
        Me.Controls.Add(Me.lblLine3)
        Me.Controls.Add(Me.cboArea3)
        Me.Controls.Add(Me.lblLine2)
        Me.Controls.Add(Me.cboArea2)
        Me.Controls.Add(Me.lblLine1)
        Me.Controls.Add(Me.cboArea1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblLine)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "fclsChangeLine"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboArea1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents lblLine2 As System.Windows.Forms.Label
    Friend WithEvents cboArea2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblLine3 As System.Windows.Forms.Label
    Friend WithEvents cboArea3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblLine4 As System.Windows.Forms.Label
    Friend WithEvents cboArea4 As System.Windows.Forms.ComboBox
    Friend WithEvents btnClearLine1 As System.Windows.Forms.Button
    Friend WithEvents btnClearLine2 As System.Windows.Forms.Button
    Friend WithEvents btnClearLine3 As System.Windows.Forms.Button
    Friend WithEvents btnClearLine4 As System.Windows.Forms.Button
End Class
