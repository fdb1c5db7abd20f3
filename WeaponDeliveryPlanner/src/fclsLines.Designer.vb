<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsLines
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chbAdd_P1 = New System.Windows.Forms.CheckBox()
        Me.chbDel_P1 = New System.Windows.Forms.CheckBox()
        Me.chbAdd_P2 = New System.Windows.Forms.CheckBox()
        Me.chbDel_P2 = New System.Windows.Forms.CheckBox()
        Me.chbAdd_P3 = New System.Windows.Forms.CheckBox()
        Me.chbDel_P3 = New System.Windows.Forms.CheckBox()
        Me.chbAdd_P4 = New System.Windows.Forms.CheckBox()
        Me.chbDel_P4 = New System.Windows.Forms.CheckBox()
        Me.chbAdd_P5 = New System.Windows.Forms.CheckBox()
        Me.chbDel_P5 = New System.Windows.Forms.CheckBox()
        Me.chbAdd_P6 = New System.Windows.Forms.CheckBox()
        Me.chbDel_P6 = New System.Windows.Forms.CheckBox()
        Me.lblAdd = New System.Windows.Forms.Label()
        Me.lblDel = New System.Windows.Forms.Label()
        Me.chbLink = New System.Windows.Forms.CheckBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chbAdd_P1
        '
        Me.chbAdd_P1.AutoSize = True
        Me.chbAdd_P1.Location = New System.Drawing.Point(20, 40)
        Me.chbAdd_P1.Name = "chbAdd_P1"
        Me.chbAdd_P1.Size = New System.Drawing.Size(70, 17)
        Me.chbAdd_P1.Text = "Point 1"
        Me.chbAdd_P1.UseVisualStyleBackColor = True
        '
        'chbDel_P1
        '
        Me.chbDel_P1.AutoSize = True
        Me.chbDel_P1.Location = New System.Drawing.Point(150, 40)
        Me.chbDel_P1.Name = "chbDel_P1"
        Me.chbDel_P1.Size = New System.Drawing.Size(70, 17)
        Me.chbDel_P1.Text = "Point 1"
        Me.chbDel_P1.UseVisualStyleBackColor = True
        '
        'chbAdd_P2
        '
        Me.chbAdd_P2.AutoSize = True
        Me.chbAdd_P2.Location = New System.Drawing.Point(20, 65)
        Me.chbAdd_P2.Name = "chbAdd_P2"
        Me.chbAdd_P2.Size = New System.Drawing.Size(70, 17)
        Me.chbAdd_P2.Text = "Point 2"
        Me.chbAdd_P2.UseVisualStyleBackColor = True
        '
        'chbDel_P2
        '
        Me.chbDel_P2.AutoSize = True
        Me.chbDel_P2.Location = New System.Drawing.Point(150, 65)
        Me.chbDel_P2.Name = "chbDel_P2"
        Me.chbDel_P2.Size = New System.Drawing.Size(70, 17)
        Me.chbDel_P2.Text = "Point 2"
        Me.chbDel_P2.UseVisualStyleBackColor = True
        '
        'chbAdd_P3
        '
        Me.chbAdd_P3.AutoSize = True
        Me.chbAdd_P3.Location = New System.Drawing.Point(20, 90)
        Me.chbAdd_P3.Name = "chbAdd_P3"
        Me.chbAdd_P3.Size = New System.Drawing.Size(70, 17)
        Me.chbAdd_P3.Text = "Point 3"
        Me.chbAdd_P3.UseVisualStyleBackColor = True
        '
        'chbDel_P3
        '
        Me.chbDel_P3.AutoSize = True
        Me.chbDel_P3.Location = New System.Drawing.Point(150, 90)
        Me.chbDel_P3.Name = "chbDel_P3"
        Me.chbDel_P3.Size = New System.Drawing.Size(70, 17)
        Me.chbDel_P3.Text = "Point 3"
        Me.chbDel_P3.UseVisualStyleBackColor = True
        '
        'chbAdd_P4
        '
        Me.chbAdd_P4.AutoSize = True
        Me.chbAdd_P4.Location = New System.Drawing.Point(20, 115)
        Me.chbAdd_P4.Name = "chbAdd_P4"
        Me.chbAdd_P4.Size = New System.Drawing.Size(70, 17)
        Me.chbAdd_P4.Text = "Point 4"
        Me.chbAdd_P4.UseVisualStyleBackColor = True
        '
        'chbDel_P4
        '
        Me.chbDel_P4.AutoSize = True
        Me.chbDel_P4.Location = New System.Drawing.Point(150, 115)
        Me.chbDel_P4.Name = "chbDel_P4"
        Me.chbDel_P4.Size = New System.Drawing.Size(70, 17)
        Me.chbDel_P4.Text = "Point 4"
        Me.chbDel_P4.UseVisualStyleBackColor = True
        '
        'chbAdd_P5
        '
        Me.chbAdd_P5.AutoSize = True
        Me.chbAdd_P5.Location = New System.Drawing.Point(20, 140)
        Me.chbAdd_P5.Name = "chbAdd_P5"
        Me.chbAdd_P5.Size = New System.Drawing.Size(70, 17)
        Me.chbAdd_P5.Text = "Point 5"
        Me.chbAdd_P5.UseVisualStyleBackColor = True
        '
        'chbDel_P5
        '
        Me.chbDel_P5.AutoSize = True
        Me.chbDel_P5.Location = New System.Drawing.Point(150, 140)
        Me.chbDel_P5.Name = "chbDel_P5"
        Me.chbDel_P5.Size = New System.Drawing.Size(70, 17)
        Me.chbDel_P5.Text = "Point 5"
        Me.chbDel_P5.UseVisualStyleBackColor = True
        '
        'chbAdd_P6
        '
        Me.chbAdd_P6.AutoSize = True
        Me.chbAdd_P6.Location = New System.Drawing.Point(20, 165)
        Me.chbAdd_P6.Name = "chbAdd_P6"
        Me.chbAdd_P6.Size = New System.Drawing.Size(70, 17)
        Me.chbAdd_P6.Text = "Point 6"
        Me.chbAdd_P6.UseVisualStyleBackColor = True
        '
        'chbDel_P6
        '
        Me.chbDel_P6.AutoSize = True
        Me.chbDel_P6.Location = New System.Drawing.Point(150, 165)
        Me.chbDel_P6.Name = "chbDel_P6"
        Me.chbDel_P6.Size = New System.Drawing.Size(70, 17)
        Me.chbDel_P6.Text = "Point 6"
        Me.chbDel_P6.UseVisualStyleBackColor = True
        '
        'lblAdd
        '
        Me.lblAdd.AutoSize = True
        Me.lblAdd.Location = New System.Drawing.Point(20, 15)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Text = "Add / Insert at"
        '
        'lblDel
        '
        Me.lblDel.AutoSize = True
        Me.lblDel.Location = New System.Drawing.Point(150, 15)
        Me.lblDel.Name = "lblDel"
        Me.lblDel.Text = "Delete"
        '
        'chbLink
        '
        Me.chbLink.AutoSize = True
        Me.chbLink.Location = New System.Drawing.Point(20, 195)
        Me.chbLink.Name = "chbLink"
        Me.chbLink.Text = "Link (close the line: point 6 = point 1)"
        Me.chbLink.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(20, 225)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnInsert
        '
        Me.btnInsert.Location = New System.Drawing.Point(100, 225)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(75, 23)
        Me.btnInsert.Text = "Insert"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(180, 225)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(260, 225)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'fclsLines
        '
        Me.AcceptButton = Me.btnAdd
        Me.CancelButton = Me.btnCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 260)
        Me.Controls.Add(Me.chbAdd_P1)
        Me.Controls.Add(Me.chbDel_P1)
        Me.Controls.Add(Me.chbAdd_P2)
        Me.Controls.Add(Me.chbDel_P2)
        Me.Controls.Add(Me.chbAdd_P3)
        Me.Controls.Add(Me.chbDel_P3)
        Me.Controls.Add(Me.chbAdd_P4)
        Me.Controls.Add(Me.chbDel_P4)
        Me.Controls.Add(Me.chbAdd_P5)
        Me.Controls.Add(Me.chbDel_P5)
        Me.Controls.Add(Me.chbAdd_P6)
        Me.Controls.Add(Me.chbDel_P6)
        Me.Controls.Add(Me.lblAdd)
        Me.Controls.Add(Me.lblDel)
        Me.Controls.Add(Me.chbLink)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsLines"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Line"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chbAdd_P1 As System.Windows.Forms.CheckBox
    Friend WithEvents chbDel_P1 As System.Windows.Forms.CheckBox
    Friend WithEvents chbAdd_P2 As System.Windows.Forms.CheckBox
    Friend WithEvents chbDel_P2 As System.Windows.Forms.CheckBox
    Friend WithEvents chbAdd_P3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbDel_P3 As System.Windows.Forms.CheckBox
    Friend WithEvents chbAdd_P4 As System.Windows.Forms.CheckBox
    Friend WithEvents chbDel_P4 As System.Windows.Forms.CheckBox
    Friend WithEvents chbAdd_P5 As System.Windows.Forms.CheckBox
    Friend WithEvents chbDel_P5 As System.Windows.Forms.CheckBox
    Friend WithEvents chbAdd_P6 As System.Windows.Forms.CheckBox
    Friend WithEvents chbDel_P6 As System.Windows.Forms.CheckBox
    Friend WithEvents lblAdd As System.Windows.Forms.Label
    Friend WithEvents lblDel As System.Windows.Forms.Label
    Friend WithEvents chbLink As System.Windows.Forms.CheckBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
