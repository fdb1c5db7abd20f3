<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsAptToStpt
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblNorth = New System.Windows.Forms.Label()
        Me.lblEast = New System.Windows.Forms.Label()
        Me.lblStpt = New System.Windows.Forms.Label()
        Me.numStpt = New System.Windows.Forms.NumericUpDown()
        CType(Me.numStpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Silver
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(12, 172)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(102, 42)
        Me.btnCancel.TabIndex = 203
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnApply
        '
        Me.btnApply.BackColor = System.Drawing.Color.Silver
        Me.btnApply.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.ForeColor = System.Drawing.Color.Black
        Me.btnApply.Location = New System.Drawing.Point(221, 172)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(102, 42)
        Me.btnApply.TabIndex = 202
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(21, 20)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(292, 18)
        Me.lblInfo.TabIndex = 204
        Me.lblInfo.Text = "Set STPT X to the following coordinates?"
        '
        'lblNorth
        '
        Me.lblNorth.AutoSize = True
        Me.lblNorth.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNorth.Location = New System.Drawing.Point(98, 59)
        Me.lblNorth.Name = "lblNorth"
        Me.lblNorth.Size = New System.Drawing.Size(138, 24)
        Me.lblNorth.TabIndex = 205
        Me.lblNorth.Text = "N   37,38.234"
        '
        'lblEast
        '
        Me.lblEast.AutoSize = True
        Me.lblEast.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEast.Location = New System.Drawing.Point(98, 89)
        Me.lblEast.Name = "lblEast"
        Me.lblEast.Size = New System.Drawing.Size(138, 24)
        Me.lblEast.TabIndex = 206
        Me.lblEast.Text = "E 128,43.432"
        '
        'lblStpt
        '
        Me.lblStpt.AutoSize = True
        Me.lblStpt.Location = New System.Drawing.Point(112, 122)
        Me.lblStpt.Name = "lblStpt"
        Me.lblStpt.Size = New System.Drawing.Size(48, 18)
        Me.lblStpt.TabIndex = 207
        Me.lblStpt.Text = "STPT"
        '
        'numStpt
        '
        Me.numStpt.Location = New System.Drawing.Point(170, 117)
        Me.numStpt.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.numStpt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numStpt.Name = "numStpt"
        Me.numStpt.Size = New System.Drawing.Size(44, 26)
        Me.numStpt.TabIndex = 208
        Me.numStpt.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'fclsAptToStpt
        '
        Me.AcceptButton = Me.btnApply
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(335, 226)
        Me.ControlBox = False
        Me.Controls.Add(Me.numStpt)
        Me.Controls.Add(Me.lblStpt)
        Me.Controls.Add(Me.lblEast)
        Me.Controls.Add(Me.lblNorth)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "fclsAptToStpt"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        CType(Me.numStpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblNorth As System.Windows.Forms.Label
    Friend WithEvents lblEast As System.Windows.Forms.Label
    Friend WithEvents lblStpt As System.Windows.Forms.Label
    Friend WithEvents numStpt As System.Windows.Forms.NumericUpDown
End Class
