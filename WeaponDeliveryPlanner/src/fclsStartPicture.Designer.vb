<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsStartPicture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsStartPicture))
        Me.lblHello = New System.Windows.Forms.Label()
        Me.pgbProgress = New System.Windows.Forms.ProgressBar()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblSetup = New System.Windows.Forms.Label()
        Me.lblFalconInstall = New System.Windows.Forms.Label()
        Me.pnlSetup = New System.Windows.Forms.Panel()
        Me.lblDatabase = New System.Windows.Forms.Label()
        Me.lblMe = New System.Windows.Forms.Label()
        Me.pnlSetup.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHello
        '
        Me.lblHello.AutoSize = True
        Me.lblHello.BackColor = System.Drawing.Color.Transparent
        Me.lblHello.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHello.ForeColor = System.Drawing.Color.Blue
        Me.lblHello.Location = New System.Drawing.Point(578, 591)
        Me.lblHello.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHello.Name = "lblHello"
        Me.lblHello.Size = New System.Drawing.Size(139, 29)
        Me.lblHello.TabIndex = 11
        Me.lblHello.Text = "Hello Viper"
        Me.lblHello.Visible = False
        '
        'pgbProgress
        '
        Me.pgbProgress.Location = New System.Drawing.Point(570, 649)
        Me.pgbProgress.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pgbProgress.Maximum = 200
        Me.pgbProgress.Name = "pgbProgress"
        Me.pgbProgress.Size = New System.Drawing.Size(298, 26)
        Me.pgbProgress.TabIndex = 10
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(669, 134)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(234, 25)
        Me.lblVersion.TabIndex = 8
        Me.lblVersion.Text = "Version 1.5"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblVersion.Visible = False
        '
        'lblSetup
        '
        Me.lblSetup.AutoSize = True
        Me.lblSetup.Location = New System.Drawing.Point(49, 20)
        Me.lblSetup.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSetup.Name = "lblSetup"
        Me.lblSetup.Size = New System.Drawing.Size(195, 20)
        Me.lblSetup.TabIndex = 4
        Me.lblSetup.Text = "Creating setup file... STBY"
        '
        'lblFalconInstall
        '
        Me.lblFalconInstall.BackColor = System.Drawing.Color.Transparent
        Me.lblFalconInstall.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFalconInstall.ForeColor = System.Drawing.Color.Blue
        Me.lblFalconInstall.Location = New System.Drawing.Point(48, 695)
        Me.lblFalconInstall.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFalconInstall.Name = "lblFalconInstall"
        Me.lblFalconInstall.Size = New System.Drawing.Size(909, 29)
        Me.lblFalconInstall.TabIndex = 12
        Me.lblFalconInstall.Text = "Looking for Falcon install..."
        Me.lblFalconInstall.Visible = False
        '
        'pnlSetup
        '
        Me.pnlSetup.BackColor = System.Drawing.Color.Gray
        Me.pnlSetup.Controls.Add(Me.lblSetup)
        Me.pnlSetup.Location = New System.Drawing.Point(570, 497)
        Me.pnlSetup.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlSetup.Name = "pnlSetup"
        Me.pnlSetup.Size = New System.Drawing.Size(298, 58)
        Me.pnlSetup.TabIndex = 9
        Me.pnlSetup.Visible = False
        '
        'lblDatabase
        '
        Me.lblDatabase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDatabase.BackColor = System.Drawing.Color.Transparent
        Me.lblDatabase.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabase.Location = New System.Drawing.Point(664, 158)
        Me.lblDatabase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDatabase.Size = New System.Drawing.Size(238, 25)
        Me.lblDatabase.TabIndex = 13
        Me.lblDatabase.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDatabase.Visible = False
        '
        'lblMe
        '
        Me.lblMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMe.BackColor = System.Drawing.Color.Transparent
        Me.lblMe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe.Location = New System.Drawing.Point(669, 109)
        Me.lblMe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMe.Name = "lblMe"
        Me.lblMe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMe.Size = New System.Drawing.Size(234, 25)
        Me.lblMe.TabIndex = 14
        Me.lblMe.Text = "Created by Ravenwing"
        Me.lblMe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fclsStartPicture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(960, 738)
        Me.Controls.Add(Me.lblMe)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.lblHello)
        Me.Controls.Add(Me.pgbProgress)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblFalconInstall)
        Me.Controls.Add(Me.pnlSetup)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "fclsStartPicture"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlSetup.ResumeLayout(False)
        Me.pnlSetup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents lblHello As System.Windows.Forms.Label
	Friend WithEvents pgbProgress As System.Windows.Forms.ProgressBar
	Friend WithEvents lblVersion As System.Windows.Forms.Label
	Friend WithEvents lblSetup As System.Windows.Forms.Label
	Friend WithEvents lblFalconInstall As System.Windows.Forms.Label
	Friend WithEvents pnlSetup As System.Windows.Forms.Panel
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents lblMe As System.Windows.Forms.Label

End Class
