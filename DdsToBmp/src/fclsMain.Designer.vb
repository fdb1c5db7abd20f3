<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsMain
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
        Me.picDDS = New System.Windows.Forms.PictureBox()
        Me.lblTextDir = New System.Windows.Forms.Label()
        Me.lblOutputDir = New System.Windows.Forms.Label()
        Me.lblDdsFile = New System.Windows.Forms.Label()
        CType(Me.picDDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picDDS
        '
        Me.picDDS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picDDS.Location = New System.Drawing.Point(12, 106)
        Me.picDDS.Name = "picDDS"
        Me.picDDS.Size = New System.Drawing.Size(512, 512)
        Me.picDDS.TabIndex = 0
        Me.picDDS.TabStop = False
        '
        'lblTextDir
        '
        Me.lblTextDir.AutoSize = True
        Me.lblTextDir.Location = New System.Drawing.Point(12, 9)
        Me.lblTextDir.Name = "lblTextDir"
        Me.lblTextDir.Size = New System.Drawing.Size(44, 13)
        Me.lblTextDir.TabIndex = 1
        Me.lblTextDir.Text = "TextDir:"
        '
        'lblOutputDir
        '
        Me.lblOutputDir.AutoSize = True
        Me.lblOutputDir.Location = New System.Drawing.Point(12, 35)
        Me.lblOutputDir.Name = "lblOutputDir"
        Me.lblOutputDir.Size = New System.Drawing.Size(55, 13)
        Me.lblOutputDir.TabIndex = 2
        Me.lblOutputDir.Text = "OutputDir:"
        '
        'lblDdsFile
        '
        Me.lblDdsFile.AutoSize = True
        Me.lblDdsFile.Location = New System.Drawing.Point(12, 61)
        Me.lblDdsFile.Name = "lblDdsFile"
        Me.lblDdsFile.Size = New System.Drawing.Size(45, 13)
        Me.lblDdsFile.TabIndex = 3
        Me.lblDdsFile.Text = "DdsFile:"
        '
        'fclsMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1482, 630)
        Me.Controls.Add(Me.lblDdsFile)
        Me.Controls.Add(Me.lblOutputDir)
        Me.Controls.Add(Me.lblTextDir)
        Me.Controls.Add(Me.picDDS)
        Me.Name = "fclsMain"
        Me.Text = "fclsMain"
        CType(Me.picDDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picDDS As System.Windows.Forms.PictureBox
    Friend WithEvents lblTextDir As System.Windows.Forms.Label
    Friend WithEvents lblOutputDir As System.Windows.Forms.Label
    Friend WithEvents lblDdsFile As System.Windows.Forms.Label

End Class
