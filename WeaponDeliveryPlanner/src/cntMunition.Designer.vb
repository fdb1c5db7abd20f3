<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cntMunition
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblMunition = New System.Windows.Forms.Label()
        Me.lstMunition = New System.Windows.Forms.ListBox()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblMunition
        '
        Me.lblMunition.AutoSize = True
        Me.lblMunition.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMunition.ForeColor = System.Drawing.Color.White
        Me.lblMunition.Location = New System.Drawing.Point(20, 10)
        Me.lblMunition.Name = "lblMunition"
        Me.lblMunition.Size = New System.Drawing.Size(70, 18)
        Me.lblMunition.TabIndex = 0
        Me.lblMunition.Text = "Munition"
        '
        'lstMunition
        '
        Me.lstMunition.FormattingEnabled = True
        Me.lstMunition.HorizontalScrollbar = True
        Me.lstMunition.Location = New System.Drawing.Point(20, 40)
        Me.lstMunition.Name = "lstMunition"
        Me.lstMunition.Size = New System.Drawing.Size(260, 600)
        Me.lstMunition.TabIndex = 1
        '
        'txtInfo
        '
        Me.txtInfo.Location = New System.Drawing.Point(300, 40)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(600, 600)
        Me.txtInfo.TabIndex = 2
        '
        'cntMunition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.lstMunition)
        Me.Controls.Add(Me.lblMunition)
        Me.Name = "cntMunition"
        Me.Size = New System.Drawing.Size(1016, 690)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblMunition As System.Windows.Forms.Label
    Friend WithEvents lstMunition As System.Windows.Forms.ListBox
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox

End Class
