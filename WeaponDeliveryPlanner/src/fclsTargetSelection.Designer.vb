<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsTargetSelection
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
        Me.lblObjective = New System.Windows.Forms.Label()
        Me.lsbObjective = New System.Windows.Forms.ListBox()
        Me.lblBuilding = New System.Windows.Forms.Label()
        Me.numBuilding = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.numBuilding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblObjective
        '
        Me.lblObjective.Location = New System.Drawing.Point(12, 9)
        Me.lblObjective.Name = "lblObjective"
        Me.lblObjective.Size = New System.Drawing.Size(200, 13)
        Me.lblObjective.TabIndex = 0
        Me.lblObjective.Text = "Objective"
        '
        'lsbObjective
        '
        Me.lsbObjective.Location = New System.Drawing.Point(12, 27)
        Me.lsbObjective.Name = "lsbObjective"
        Me.lsbObjective.Size = New System.Drawing.Size(336, 238)
        Me.lsbObjective.TabIndex = 1
        '
        'lblBuilding
        '
        Me.lblBuilding.Location = New System.Drawing.Point(12, 278)
        Me.lblBuilding.Name = "lblBuilding"
        Me.lblBuilding.Size = New System.Drawing.Size(60, 13)
        Me.lblBuilding.TabIndex = 2
        Me.lblBuilding.Text = "Building"
        '
        'numBuilding
        '
        Me.numBuilding.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numBuilding.Location = New System.Drawing.Point(80, 275)
        Me.numBuilding.Name = "numBuilding"
        Me.numBuilding.Size = New System.Drawing.Size(60, 20)
        Me.numBuilding.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(192, 305)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(273, 305)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'fclsTargetSelection
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(360, 340)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.numBuilding)
        Me.Controls.Add(Me.lblBuilding)
        Me.Controls.Add(Me.lsbObjective)
        Me.Controls.Add(Me.lblObjective)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsTargetSelection"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Target Selection"
        CType(Me.numBuilding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblObjective As System.Windows.Forms.Label
    Friend WithEvents lsbObjective As System.Windows.Forms.ListBox
    Friend WithEvents lblBuilding As System.Windows.Forms.Label
    Friend WithEvents numBuilding As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
