<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsFormation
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
        Me.lblFormation = New System.Windows.Forms.Label()
        Me.cboFormation = New System.Windows.Forms.ComboBox()
        Me.chbSetAll = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblFormation
        '
        Me.lblFormation.Location = New System.Drawing.Point(12, 15)
        Me.lblFormation.Name = "lblFormation"
        Me.lblFormation.Size = New System.Drawing.Size(60, 13)
        Me.lblFormation.TabIndex = 0
        Me.lblFormation.Text = "Formation"
        '
        'cboFormation
        '
        Me.cboFormation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormation.Location = New System.Drawing.Point(80, 12)
        Me.cboFormation.Name = "cboFormation"
        Me.cboFormation.Size = New System.Drawing.Size(165, 21)
        Me.cboFormation.TabIndex = 1
        '
        'chbSetAll
        '
        Me.chbSetAll.Location = New System.Drawing.Point(80, 42)
        Me.chbSetAll.Name = "chbSetAll"
        Me.chbSetAll.Size = New System.Drawing.Size(165, 17)
        Me.chbSetAll.TabIndex = 2
        Me.chbSetAll.Text = "Set all rows"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(89, 75)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(170, 75)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'fclsFormation
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(260, 110)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chbSetAll)
        Me.Controls.Add(Me.cboFormation)
        Me.Controls.Add(Me.lblFormation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsFormation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Formation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFormation As System.Windows.Forms.Label
    Friend WithEvents cboFormation As System.Windows.Forms.ComboBox
    Friend WithEvents chbSetAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
