<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsKneeboardMulti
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
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.cboLeft1 = New System.Windows.Forms.ComboBox()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.cboLeft2 = New System.Windows.Forms.ComboBox()
        Me.cboLeft4 = New System.Windows.Forms.ComboBox()
        Me.cboLeft3 = New System.Windows.Forms.ComboBox()
        Me.cboLeft8 = New System.Windows.Forms.ComboBox()
        Me.cboLeft7 = New System.Windows.Forms.ComboBox()
        Me.cboLeft6 = New System.Windows.Forms.ComboBox()
        Me.cboLeft5 = New System.Windows.Forms.ComboBox()
        Me.cboLeft16 = New System.Windows.Forms.ComboBox()
        Me.cboLeft15 = New System.Windows.Forms.ComboBox()
        Me.cboLeft14 = New System.Windows.Forms.ComboBox()
        Me.cboLeft13 = New System.Windows.Forms.ComboBox()
        Me.cboLeft12 = New System.Windows.Forms.ComboBox()
        Me.cboLeft11 = New System.Windows.Forms.ComboBox()
        Me.cboLeft10 = New System.Windows.Forms.ComboBox()
        Me.cboLeft9 = New System.Windows.Forms.ComboBox()
        Me.cboRight16 = New System.Windows.Forms.ComboBox()
        Me.cboRight15 = New System.Windows.Forms.ComboBox()
        Me.cboRight14 = New System.Windows.Forms.ComboBox()
        Me.cboRight13 = New System.Windows.Forms.ComboBox()
        Me.cboRight12 = New System.Windows.Forms.ComboBox()
        Me.cboRight11 = New System.Windows.Forms.ComboBox()
        Me.cboRight10 = New System.Windows.Forms.ComboBox()
        Me.cboRight9 = New System.Windows.Forms.ComboBox()
        Me.cboRight8 = New System.Windows.Forms.ComboBox()
        Me.cboRight7 = New System.Windows.Forms.ComboBox()
        Me.cboRight6 = New System.Windows.Forms.ComboBox()
        Me.cboRight5 = New System.Windows.Forms.ComboBox()
        Me.cboRight4 = New System.Windows.Forms.ComboBox()
        Me.cboRight3 = New System.Windows.Forms.ComboBox()
        Me.cboRight2 = New System.Windows.Forms.ComboBox()
        Me.cboRight1 = New System.Windows.Forms.ComboBox()
        Me.lblLeft1 = New System.Windows.Forms.Label()
        Me.lblLeft2 = New System.Windows.Forms.Label()
        Me.lblLeft3 = New System.Windows.Forms.Label()
        Me.lblLeft4 = New System.Windows.Forms.Label()
        Me.lblLeft8 = New System.Windows.Forms.Label()
        Me.lblLeft7 = New System.Windows.Forms.Label()
        Me.lblLeft6 = New System.Windows.Forms.Label()
        Me.lblLeft5 = New System.Windows.Forms.Label()
        Me.lblLeft12 = New System.Windows.Forms.Label()
        Me.lblLeft11 = New System.Windows.Forms.Label()
        Me.lblLeft10 = New System.Windows.Forms.Label()
        Me.lblLeft9 = New System.Windows.Forms.Label()
        Me.lblLeft16 = New System.Windows.Forms.Label()
        Me.lblLeft15 = New System.Windows.Forms.Label()
        Me.lblLeft14 = New System.Windows.Forms.Label()
        Me.lblLeft13 = New System.Windows.Forms.Label()
        Me.lblRight16 = New System.Windows.Forms.Label()
        Me.lblRight15 = New System.Windows.Forms.Label()
        Me.lblRight14 = New System.Windows.Forms.Label()
        Me.lblRight13 = New System.Windows.Forms.Label()
        Me.lblRight12 = New System.Windows.Forms.Label()
        Me.lblRight11 = New System.Windows.Forms.Label()
        Me.lblRight10 = New System.Windows.Forms.Label()
        Me.lblRight9 = New System.Windows.Forms.Label()
        Me.lblRight8 = New System.Windows.Forms.Label()
        Me.lblRight7 = New System.Windows.Forms.Label()
        Me.lblRight6 = New System.Windows.Forms.Label()
        Me.lblRight5 = New System.Windows.Forms.Label()
        Me.lblRight4 = New System.Windows.Forms.Label()
        Me.lblRight3 = New System.Windows.Forms.Label()
        Me.lblRight2 = New System.Windows.Forms.Label()
        Me.lblRight1 = New System.Windows.Forms.Label()
        Me.btnSetDefault = New System.Windows.Forms.Button()
        Me.lblShowingLeft = New System.Windows.Forms.Label()
        Me.lblShowingRight = New System.Windows.Forms.Label()
        Me.btnBrowsePicture = New System.Windows.Forms.Button()
        Me.numPage = New System.Windows.Forms.NumericUpDown()
        Me.btnLeftInsert = New System.Windows.Forms.Button()
        Me.grpPreview = New System.Windows.Forms.GroupBox()
        Me.pnlPreview = New System.Windows.Forms.Panel()
        Me.lblPage = New System.Windows.Forms.Label()
        Me.btnCancelPreview = New System.Windows.Forms.Button()
        Me.btnRightInsert = New System.Windows.Forms.Button()
        CType(Me.numPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLeft
        '
        Me.lblLeft.AutoSize = True
        Me.lblLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeft.Location = New System.Drawing.Point(94, 18)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(39, 24)
        Me.lblLeft.TabIndex = 0
        Me.lblLeft.Text = "Left"
        '
        'cboLeft1
        '
        Me.cboLeft1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft1.FormattingEnabled = True
        Me.cboLeft1.Location = New System.Drawing.Point(30, 47)
        Me.cboLeft1.Name = "cboLeft1"
        Me.cboLeft1.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft1.TabIndex = 1
        '
        'lblRight
        '
        Me.lblRight.AutoSize = True
        Me.lblRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRight.Location = New System.Drawing.Point(680, 17)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(53, 24)
        Me.lblRight.TabIndex = 2
        Me.lblRight.Text = "Right"
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Location = New System.Drawing.Point(713, 611)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(24, 611)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlLeft
        '
        Me.pnlLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlLeft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlLeft.Location = New System.Drawing.Point(206, 47)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(200, 300)
        Me.pnlLeft.TabIndex = 6
        '
        'pnlRight
        '
        Me.pnlRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlRight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRight.Location = New System.Drawing.Point(412, 46)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(200, 300)
        Me.pnlRight.TabIndex = 7
        '
        'cboLeft2
        '
        Me.cboLeft2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft2.FormattingEnabled = True
        Me.cboLeft2.Location = New System.Drawing.Point(30, 81)
        Me.cboLeft2.Name = "cboLeft2"
        Me.cboLeft2.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft2.TabIndex = 8
        '
        'cboLeft4
        '
        Me.cboLeft4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft4.FormattingEnabled = True
        Me.cboLeft4.Location = New System.Drawing.Point(30, 149)
        Me.cboLeft4.Name = "cboLeft4"
        Me.cboLeft4.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft4.TabIndex = 10
        '
        'cboLeft3
        '
        Me.cboLeft3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft3.FormattingEnabled = True
        Me.cboLeft3.Location = New System.Drawing.Point(30, 115)
        Me.cboLeft3.Name = "cboLeft3"
        Me.cboLeft3.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft3.TabIndex = 9
        '
        'cboLeft8
        '
        Me.cboLeft8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft8.FormattingEnabled = True
        Me.cboLeft8.Location = New System.Drawing.Point(30, 285)
        Me.cboLeft8.Name = "cboLeft8"
        Me.cboLeft8.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft8.TabIndex = 14
        '
        'cboLeft7
        '
        Me.cboLeft7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft7.FormattingEnabled = True
        Me.cboLeft7.Location = New System.Drawing.Point(30, 251)
        Me.cboLeft7.Name = "cboLeft7"
        Me.cboLeft7.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft7.TabIndex = 13
        '
        'cboLeft6
        '
        Me.cboLeft6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft6.FormattingEnabled = True
        Me.cboLeft6.Location = New System.Drawing.Point(30, 217)
        Me.cboLeft6.Name = "cboLeft6"
        Me.cboLeft6.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft6.TabIndex = 12
        '
        'cboLeft5
        '
        Me.cboLeft5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft5.FormattingEnabled = True
        Me.cboLeft5.Location = New System.Drawing.Point(30, 183)
        Me.cboLeft5.Name = "cboLeft5"
        Me.cboLeft5.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft5.TabIndex = 11
        '
        'cboLeft16
        '
        Me.cboLeft16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft16.FormattingEnabled = True
        Me.cboLeft16.Location = New System.Drawing.Point(30, 557)
        Me.cboLeft16.Name = "cboLeft16"
        Me.cboLeft16.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft16.TabIndex = 22
        '
        'cboLeft15
        '
        Me.cboLeft15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft15.FormattingEnabled = True
        Me.cboLeft15.Location = New System.Drawing.Point(30, 523)
        Me.cboLeft15.Name = "cboLeft15"
        Me.cboLeft15.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft15.TabIndex = 21
        '
        'cboLeft14
        '
        Me.cboLeft14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft14.FormattingEnabled = True
        Me.cboLeft14.Location = New System.Drawing.Point(30, 489)
        Me.cboLeft14.Name = "cboLeft14"
        Me.cboLeft14.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft14.TabIndex = 20
        '
        'cboLeft13
        '
        Me.cboLeft13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft13.FormattingEnabled = True
        Me.cboLeft13.Location = New System.Drawing.Point(30, 455)
        Me.cboLeft13.Name = "cboLeft13"
        Me.cboLeft13.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft13.TabIndex = 19
        '
        'cboLeft12
        '
        Me.cboLeft12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft12.FormattingEnabled = True
        Me.cboLeft12.Location = New System.Drawing.Point(30, 421)
        Me.cboLeft12.Name = "cboLeft12"
        Me.cboLeft12.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft12.TabIndex = 18
        '
        'cboLeft11
        '
        Me.cboLeft11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft11.FormattingEnabled = True
        Me.cboLeft11.Location = New System.Drawing.Point(30, 387)
        Me.cboLeft11.Name = "cboLeft11"
        Me.cboLeft11.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft11.TabIndex = 17
        '
        'cboLeft10
        '
        Me.cboLeft10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft10.FormattingEnabled = True
        Me.cboLeft10.Location = New System.Drawing.Point(30, 353)
        Me.cboLeft10.Name = "cboLeft10"
        Me.cboLeft10.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft10.TabIndex = 16
        '
        'cboLeft9
        '
        Me.cboLeft9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLeft9.FormattingEnabled = True
        Me.cboLeft9.Location = New System.Drawing.Point(30, 319)
        Me.cboLeft9.Name = "cboLeft9"
        Me.cboLeft9.Size = New System.Drawing.Size(170, 28)
        Me.cboLeft9.TabIndex = 15
        '
        'cboRight16
        '
        Me.cboRight16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight16.FormattingEnabled = True
        Me.cboRight16.Location = New System.Drawing.Point(618, 556)
        Me.cboRight16.Name = "cboRight16"
        Me.cboRight16.Size = New System.Drawing.Size(170, 28)
        Me.cboRight16.TabIndex = 38
        '
        'cboRight15
        '
        Me.cboRight15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight15.FormattingEnabled = True
        Me.cboRight15.Location = New System.Drawing.Point(618, 522)
        Me.cboRight15.Name = "cboRight15"
        Me.cboRight15.Size = New System.Drawing.Size(170, 28)
        Me.cboRight15.TabIndex = 37
        '
        'cboRight14
        '
        Me.cboRight14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight14.FormattingEnabled = True
        Me.cboRight14.Location = New System.Drawing.Point(618, 488)
        Me.cboRight14.Name = "cboRight14"
        Me.cboRight14.Size = New System.Drawing.Size(170, 28)
        Me.cboRight14.TabIndex = 36
        '
        'cboRight13
        '
        Me.cboRight13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight13.FormattingEnabled = True
        Me.cboRight13.Location = New System.Drawing.Point(618, 454)
        Me.cboRight13.Name = "cboRight13"
        Me.cboRight13.Size = New System.Drawing.Size(170, 28)
        Me.cboRight13.TabIndex = 35
        '
        'cboRight12
        '
        Me.cboRight12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight12.FormattingEnabled = True
        Me.cboRight12.Location = New System.Drawing.Point(618, 420)
        Me.cboRight12.Name = "cboRight12"
        Me.cboRight12.Size = New System.Drawing.Size(170, 28)
        Me.cboRight12.TabIndex = 34
        '
        'cboRight11
        '
        Me.cboRight11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight11.FormattingEnabled = True
        Me.cboRight11.Location = New System.Drawing.Point(618, 386)
        Me.cboRight11.Name = "cboRight11"
        Me.cboRight11.Size = New System.Drawing.Size(170, 28)
        Me.cboRight11.TabIndex = 33
        '
        'cboRight10
        '
        Me.cboRight10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight10.FormattingEnabled = True
        Me.cboRight10.Location = New System.Drawing.Point(618, 352)
        Me.cboRight10.Name = "cboRight10"
        Me.cboRight10.Size = New System.Drawing.Size(170, 28)
        Me.cboRight10.TabIndex = 32
        '
        'cboRight9
        '
        Me.cboRight9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight9.FormattingEnabled = True
        Me.cboRight9.Location = New System.Drawing.Point(618, 318)
        Me.cboRight9.Name = "cboRight9"
        Me.cboRight9.Size = New System.Drawing.Size(170, 28)
        Me.cboRight9.TabIndex = 31
        '
        'cboRight8
        '
        Me.cboRight8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight8.FormattingEnabled = True
        Me.cboRight8.Location = New System.Drawing.Point(618, 284)
        Me.cboRight8.Name = "cboRight8"
        Me.cboRight8.Size = New System.Drawing.Size(170, 28)
        Me.cboRight8.TabIndex = 30
        '
        'cboRight7
        '
        Me.cboRight7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight7.FormattingEnabled = True
        Me.cboRight7.Location = New System.Drawing.Point(618, 250)
        Me.cboRight7.Name = "cboRight7"
        Me.cboRight7.Size = New System.Drawing.Size(170, 28)
        Me.cboRight7.TabIndex = 29
        '
        'cboRight6
        '
        Me.cboRight6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight6.FormattingEnabled = True
        Me.cboRight6.Location = New System.Drawing.Point(618, 216)
        Me.cboRight6.Name = "cboRight6"
        Me.cboRight6.Size = New System.Drawing.Size(170, 28)
        Me.cboRight6.TabIndex = 28
        '
        'cboRight5
        '
        Me.cboRight5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight5.FormattingEnabled = True
        Me.cboRight5.Location = New System.Drawing.Point(618, 182)
        Me.cboRight5.Name = "cboRight5"
        Me.cboRight5.Size = New System.Drawing.Size(170, 28)
        Me.cboRight5.TabIndex = 27
        '
        'cboRight4
        '
        Me.cboRight4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight4.FormattingEnabled = True
        Me.cboRight4.Location = New System.Drawing.Point(618, 148)
        Me.cboRight4.Name = "cboRight4"
        Me.cboRight4.Size = New System.Drawing.Size(170, 28)
        Me.cboRight4.TabIndex = 26
        '
        'cboRight3
        '
        Me.cboRight3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight3.FormattingEnabled = True
        Me.cboRight3.Location = New System.Drawing.Point(618, 114)
        Me.cboRight3.Name = "cboRight3"
        Me.cboRight3.Size = New System.Drawing.Size(170, 28)
        Me.cboRight3.TabIndex = 25
        '
        'cboRight2
        '
        Me.cboRight2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight2.FormattingEnabled = True
        Me.cboRight2.Location = New System.Drawing.Point(618, 80)
        Me.cboRight2.Name = "cboRight2"
        Me.cboRight2.Size = New System.Drawing.Size(170, 28)
        Me.cboRight2.TabIndex = 24
        '
        'cboRight1
        '
        Me.cboRight1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRight1.FormattingEnabled = True
        Me.cboRight1.Location = New System.Drawing.Point(618, 46)
        Me.cboRight1.Name = "cboRight1"
        Me.cboRight1.Size = New System.Drawing.Size(170, 28)
        Me.cboRight1.TabIndex = 23
        '
        'lblLeft1
        '
        Me.lblLeft1.AutoSize = True
        Me.lblLeft1.Location = New System.Drawing.Point(10, 54)
        Me.lblLeft1.Name = "lblLeft1"
        Me.lblLeft1.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft1.TabIndex = 39
        Me.lblLeft1.Text = "1:"
        '
        'lblLeft2
        '
        Me.lblLeft2.AutoSize = True
        Me.lblLeft2.Location = New System.Drawing.Point(10, 89)
        Me.lblLeft2.Name = "lblLeft2"
        Me.lblLeft2.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft2.TabIndex = 40
        Me.lblLeft2.Text = "2:"
        '
        'lblLeft3
        '
        Me.lblLeft3.AutoSize = True
        Me.lblLeft3.Location = New System.Drawing.Point(10, 123)
        Me.lblLeft3.Name = "lblLeft3"
        Me.lblLeft3.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft3.TabIndex = 41
        Me.lblLeft3.Text = "3:"
        '
        'lblLeft4
        '
        Me.lblLeft4.AutoSize = True
        Me.lblLeft4.Location = New System.Drawing.Point(10, 157)
        Me.lblLeft4.Name = "lblLeft4"
        Me.lblLeft4.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft4.TabIndex = 42
        Me.lblLeft4.Text = "4:"
        '
        'lblLeft8
        '
        Me.lblLeft8.AutoSize = True
        Me.lblLeft8.Location = New System.Drawing.Point(10, 294)
        Me.lblLeft8.Name = "lblLeft8"
        Me.lblLeft8.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft8.TabIndex = 46
        Me.lblLeft8.Text = "8:"
        '
        'lblLeft7
        '
        Me.lblLeft7.AutoSize = True
        Me.lblLeft7.Location = New System.Drawing.Point(10, 260)
        Me.lblLeft7.Name = "lblLeft7"
        Me.lblLeft7.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft7.TabIndex = 45
        Me.lblLeft7.Text = "7:"
        '
        'lblLeft6
        '
        Me.lblLeft6.AutoSize = True
        Me.lblLeft6.Location = New System.Drawing.Point(10, 226)
        Me.lblLeft6.Name = "lblLeft6"
        Me.lblLeft6.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft6.TabIndex = 44
        Me.lblLeft6.Text = "6:"
        '
        'lblLeft5
        '
        Me.lblLeft5.AutoSize = True
        Me.lblLeft5.Location = New System.Drawing.Point(10, 191)
        Me.lblLeft5.Name = "lblLeft5"
        Me.lblLeft5.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft5.TabIndex = 43
        Me.lblLeft5.Text = "5:"
        '
        'lblLeft12
        '
        Me.lblLeft12.AutoSize = True
        Me.lblLeft12.Location = New System.Drawing.Point(4, 429)
        Me.lblLeft12.Name = "lblLeft12"
        Me.lblLeft12.Size = New System.Drawing.Size(22, 13)
        Me.lblLeft12.TabIndex = 50
        Me.lblLeft12.Text = "12:"
        '
        'lblLeft11
        '
        Me.lblLeft11.AutoSize = True
        Me.lblLeft11.Location = New System.Drawing.Point(4, 395)
        Me.lblLeft11.Name = "lblLeft11"
        Me.lblLeft11.Size = New System.Drawing.Size(22, 13)
        Me.lblLeft11.TabIndex = 49
        Me.lblLeft11.Text = "11:"
        '
        'lblLeft10
        '
        Me.lblLeft10.AutoSize = True
        Me.lblLeft10.Location = New System.Drawing.Point(4, 361)
        Me.lblLeft10.Name = "lblLeft10"
        Me.lblLeft10.Size = New System.Drawing.Size(22, 13)
        Me.lblLeft10.TabIndex = 48
        Me.lblLeft10.Text = "10:"
        '
        'lblLeft9
        '
        Me.lblLeft9.AutoSize = True
        Me.lblLeft9.Location = New System.Drawing.Point(10, 327)
        Me.lblLeft9.Name = "lblLeft9"
        Me.lblLeft9.Size = New System.Drawing.Size(16, 13)
        Me.lblLeft9.TabIndex = 47
        Me.lblLeft9.Text = "9:"
        '
        'lblLeft16
        '
        Me.lblLeft16.AutoSize = True
        Me.lblLeft16.Location = New System.Drawing.Point(4, 565)
        Me.lblLeft16.Name = "lblLeft16"
        Me.lblLeft16.Size = New System.Drawing.Size(22, 13)
        Me.lblLeft16.TabIndex = 54
        Me.lblLeft16.Text = "16:"
        '
        'lblLeft15
        '
        Me.lblLeft15.AutoSize = True
        Me.lblLeft15.Location = New System.Drawing.Point(4, 531)
        Me.lblLeft15.Name = "lblLeft15"
        Me.lblLeft15.Size = New System.Drawing.Size(22, 13)
        Me.lblLeft15.TabIndex = 53
        Me.lblLeft15.Text = "15:"
        '
        'lblLeft14
        '
        Me.lblLeft14.AutoSize = True
        Me.lblLeft14.Location = New System.Drawing.Point(4, 497)
        Me.lblLeft14.Name = "lblLeft14"
        Me.lblLeft14.Size = New System.Drawing.Size(22, 13)
        Me.lblLeft14.TabIndex = 52
        Me.lblLeft14.Text = "14:"
        '
        'lblLeft13
        '
        Me.lblLeft13.AutoSize = True
        Me.lblLeft13.Location = New System.Drawing.Point(4, 462)
        Me.lblLeft13.Name = "lblLeft13"
        Me.lblLeft13.Size = New System.Drawing.Size(22, 13)
        Me.lblLeft13.TabIndex = 51
        Me.lblLeft13.Text = "13:"
        '
        'lblRight16
        '
        Me.lblRight16.AutoSize = True
        Me.lblRight16.Location = New System.Drawing.Point(793, 565)
        Me.lblRight16.Name = "lblRight16"
        Me.lblRight16.Size = New System.Drawing.Size(19, 13)
        Me.lblRight16.TabIndex = 70
        Me.lblRight16.Text = "16"
        '
        'lblRight15
        '
        Me.lblRight15.AutoSize = True
        Me.lblRight15.Location = New System.Drawing.Point(793, 531)
        Me.lblRight15.Name = "lblRight15"
        Me.lblRight15.Size = New System.Drawing.Size(19, 13)
        Me.lblRight15.TabIndex = 69
        Me.lblRight15.Text = "15"
        '
        'lblRight14
        '
        Me.lblRight14.AutoSize = True
        Me.lblRight14.Location = New System.Drawing.Point(793, 497)
        Me.lblRight14.Name = "lblRight14"
        Me.lblRight14.Size = New System.Drawing.Size(19, 13)
        Me.lblRight14.TabIndex = 68
        Me.lblRight14.Text = "14"
        '
        'lblRight13
        '
        Me.lblRight13.AutoSize = True
        Me.lblRight13.Location = New System.Drawing.Point(793, 462)
        Me.lblRight13.Name = "lblRight13"
        Me.lblRight13.Size = New System.Drawing.Size(19, 13)
        Me.lblRight13.TabIndex = 67
        Me.lblRight13.Text = "13"
        '
        'lblRight12
        '
        Me.lblRight12.AutoSize = True
        Me.lblRight12.Location = New System.Drawing.Point(793, 429)
        Me.lblRight12.Name = "lblRight12"
        Me.lblRight12.Size = New System.Drawing.Size(19, 13)
        Me.lblRight12.TabIndex = 66
        Me.lblRight12.Text = "12"
        '
        'lblRight11
        '
        Me.lblRight11.AutoSize = True
        Me.lblRight11.Location = New System.Drawing.Point(793, 395)
        Me.lblRight11.Name = "lblRight11"
        Me.lblRight11.Size = New System.Drawing.Size(19, 13)
        Me.lblRight11.TabIndex = 65
        Me.lblRight11.Text = "11"
        '
        'lblRight10
        '
        Me.lblRight10.AutoSize = True
        Me.lblRight10.Location = New System.Drawing.Point(793, 361)
        Me.lblRight10.Name = "lblRight10"
        Me.lblRight10.Size = New System.Drawing.Size(19, 13)
        Me.lblRight10.TabIndex = 64
        Me.lblRight10.Text = "10"
        '
        'lblRight9
        '
        Me.lblRight9.AutoSize = True
        Me.lblRight9.Location = New System.Drawing.Point(793, 327)
        Me.lblRight9.Name = "lblRight9"
        Me.lblRight9.Size = New System.Drawing.Size(13, 13)
        Me.lblRight9.TabIndex = 63
        Me.lblRight9.Text = "9"
        '
        'lblRight8
        '
        Me.lblRight8.AutoSize = True
        Me.lblRight8.Location = New System.Drawing.Point(793, 294)
        Me.lblRight8.Name = "lblRight8"
        Me.lblRight8.Size = New System.Drawing.Size(13, 13)
        Me.lblRight8.TabIndex = 62
        Me.lblRight8.Text = "8"
        '
        'lblRight7
        '
        Me.lblRight7.AutoSize = True
        Me.lblRight7.Location = New System.Drawing.Point(793, 260)
        Me.lblRight7.Name = "lblRight7"
        Me.lblRight7.Size = New System.Drawing.Size(13, 13)
        Me.lblRight7.TabIndex = 61
        Me.lblRight7.Text = "7"
        '
        'lblRight6
        '
        Me.lblRight6.AutoSize = True
        Me.lblRight6.Location = New System.Drawing.Point(793, 226)
        Me.lblRight6.Name = "lblRight6"
        Me.lblRight6.Size = New System.Drawing.Size(13, 13)
        Me.lblRight6.TabIndex = 60
        Me.lblRight6.Text = "6"
        '
        'lblRight5
        '
        Me.lblRight5.AutoSize = True
        Me.lblRight5.Location = New System.Drawing.Point(793, 191)
        Me.lblRight5.Name = "lblRight5"
        Me.lblRight5.Size = New System.Drawing.Size(13, 13)
        Me.lblRight5.TabIndex = 59
        Me.lblRight5.Text = "5"
        '
        'lblRight4
        '
        Me.lblRight4.AutoSize = True
        Me.lblRight4.Location = New System.Drawing.Point(793, 157)
        Me.lblRight4.Name = "lblRight4"
        Me.lblRight4.Size = New System.Drawing.Size(13, 13)
        Me.lblRight4.TabIndex = 58
        Me.lblRight4.Text = "4"
        '
        'lblRight3
        '
        Me.lblRight3.AutoSize = True
        Me.lblRight3.Location = New System.Drawing.Point(793, 123)
        Me.lblRight3.Name = "lblRight3"
        Me.lblRight3.Size = New System.Drawing.Size(13, 13)
        Me.lblRight3.TabIndex = 57
        Me.lblRight3.Text = "3"
        '
        'lblRight2
        '
        Me.lblRight2.AutoSize = True
        Me.lblRight2.Location = New System.Drawing.Point(793, 89)
        Me.lblRight2.Name = "lblRight2"
        Me.lblRight2.Size = New System.Drawing.Size(13, 13)
        Me.lblRight2.TabIndex = 56
        Me.lblRight2.Text = "2"
        '
        'lblRight1
        '
        Me.lblRight1.AutoSize = True
        Me.lblRight1.Location = New System.Drawing.Point(793, 54)
        Me.lblRight1.Name = "lblRight1"
        Me.lblRight1.Size = New System.Drawing.Size(13, 13)
        Me.lblRight1.TabIndex = 55
        Me.lblRight1.Text = "1"
        '
        'btnSetDefault
        '
        Me.btnSetDefault.Location = New System.Drawing.Point(356, 462)
        Me.btnSetDefault.Name = "btnSetDefault"
        Me.btnSetDefault.Size = New System.Drawing.Size(98, 23)
        Me.btnSetDefault.TabIndex = 71
        Me.btnSetDefault.Text = "Set Default"
        Me.btnSetDefault.UseVisualStyleBackColor = True
        '
        'lblShowingLeft
        '
        Me.lblShowingLeft.Location = New System.Drawing.Point(206, 350)
        Me.lblShowingLeft.Name = "lblShowingLeft"
        Me.lblShowingLeft.Size = New System.Drawing.Size(200, 16)
        Me.lblShowingLeft.TabIndex = 72
        Me.lblShowingLeft.Text = "Showing"
        Me.lblShowingLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblShowingRight
        '
        Me.lblShowingRight.Location = New System.Drawing.Point(412, 349)
        Me.lblShowingRight.Name = "lblShowingRight"
        Me.lblShowingRight.Size = New System.Drawing.Size(200, 16)
        Me.lblShowingRight.TabIndex = 73
        Me.lblShowingRight.Text = "Showing"
        Me.lblShowingRight.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnBrowsePicture
        '
        Me.btnBrowsePicture.Location = New System.Drawing.Point(356, 509)
        Me.btnBrowsePicture.Name = "btnBrowsePicture"
        Me.btnBrowsePicture.Size = New System.Drawing.Size(98, 23)
        Me.btnBrowsePicture.TabIndex = 74
        Me.btnBrowsePicture.Text = "Browse Picture"
        Me.btnBrowsePicture.UseVisualStyleBackColor = True
        '
        'numPage
        '
        Me.numPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPage.Location = New System.Drawing.Point(141, 508)
        Me.numPage.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.numPage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPage.Name = "numPage"
        Me.numPage.Size = New System.Drawing.Size(46, 26)
        Me.numPage.TabIndex = 76
        Me.numPage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnLeftInsert
        '
        Me.btnLeftInsert.Location = New System.Drawing.Point(11, 510)
        Me.btnLeftInsert.Name = "btnLeftInsert"
        Me.btnLeftInsert.Size = New System.Drawing.Size(53, 23)
        Me.btnLeftInsert.TabIndex = 77
        Me.btnLeftInsert.Text = "<- Insert"
        Me.btnLeftInsert.UseVisualStyleBackColor = True
        '
        'grpPreview
        '
        Me.grpPreview.Controls.Add(Me.pnlPreview)
        Me.grpPreview.Controls.Add(Me.lblPage)
        Me.grpPreview.Controls.Add(Me.btnCancelPreview)
        Me.grpPreview.Controls.Add(Me.btnRightInsert)
        Me.grpPreview.Controls.Add(Me.btnLeftInsert)
        Me.grpPreview.Controls.Add(Me.numPage)
        Me.grpPreview.Location = New System.Drawing.Point(232, 17)
        Me.grpPreview.Name = "grpPreview"
        Me.grpPreview.Size = New System.Drawing.Size(334, 585)
        Me.grpPreview.TabIndex = 78
        Me.grpPreview.TabStop = False
        Me.grpPreview.Text = "Preview"
        Me.grpPreview.Visible = False
        '
        'pnlPreview
        '
        Me.pnlPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPreview.Location = New System.Drawing.Point(11, 19)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(310, 465)
        Me.pnlPreview.TabIndex = 7
        '
        'lblPage
        '
        Me.lblPage.AutoSize = True
        Me.lblPage.Location = New System.Drawing.Point(148, 492)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(32, 13)
        Me.lblPage.TabIndex = 80
        Me.lblPage.Text = "Page"
        '
        'btnCancelPreview
        '
        Me.btnCancelPreview.Location = New System.Drawing.Point(11, 554)
        Me.btnCancelPreview.Name = "btnCancelPreview"
        Me.btnCancelPreview.Size = New System.Drawing.Size(53, 23)
        Me.btnCancelPreview.TabIndex = 79
        Me.btnCancelPreview.Text = "Cancel"
        Me.btnCancelPreview.UseVisualStyleBackColor = True
        '
        'btnRightInsert
        '
        Me.btnRightInsert.Location = New System.Drawing.Point(268, 510)
        Me.btnRightInsert.Name = "btnRightInsert"
        Me.btnRightInsert.Size = New System.Drawing.Size(53, 23)
        Me.btnRightInsert.TabIndex = 78
        Me.btnRightInsert.Text = "Insert ->"
        Me.btnRightInsert.UseVisualStyleBackColor = True
        '
        'fclsKneeboardMulti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 641)
        Me.Controls.Add(Me.grpPreview)
        Me.Controls.Add(Me.btnBrowsePicture)
        Me.Controls.Add(Me.lblShowingRight)
        Me.Controls.Add(Me.lblShowingLeft)
        Me.Controls.Add(Me.lblRight16)
        Me.Controls.Add(Me.lblRight15)
        Me.Controls.Add(Me.lblRight14)
        Me.Controls.Add(Me.lblRight13)
        Me.Controls.Add(Me.lblRight12)
        Me.Controls.Add(Me.lblRight11)
        Me.Controls.Add(Me.lblRight10)
        Me.Controls.Add(Me.lblRight9)
        Me.Controls.Add(Me.lblRight8)
        Me.Controls.Add(Me.lblRight7)
        Me.Controls.Add(Me.lblRight6)
        Me.Controls.Add(Me.lblRight5)
        Me.Controls.Add(Me.lblRight4)
        Me.Controls.Add(Me.lblRight3)
        Me.Controls.Add(Me.lblRight2)
        Me.Controls.Add(Me.lblRight1)
        Me.Controls.Add(Me.lblLeft16)
        Me.Controls.Add(Me.lblLeft15)
        Me.Controls.Add(Me.lblLeft14)
        Me.Controls.Add(Me.lblLeft13)
        Me.Controls.Add(Me.lblLeft12)
        Me.Controls.Add(Me.lblLeft11)
        Me.Controls.Add(Me.lblLeft10)
        Me.Controls.Add(Me.lblLeft9)
        Me.Controls.Add(Me.lblLeft8)
        Me.Controls.Add(Me.lblLeft7)
        Me.Controls.Add(Me.lblLeft6)
        Me.Controls.Add(Me.lblLeft5)
        Me.Controls.Add(Me.lblLeft4)
        Me.Controls.Add(Me.lblLeft3)
        Me.Controls.Add(Me.lblLeft2)
        Me.Controls.Add(Me.lblLeft1)
        Me.Controls.Add(Me.cboRight16)
        Me.Controls.Add(Me.cboRight15)
        Me.Controls.Add(Me.cboRight14)
        Me.Controls.Add(Me.cboRight13)
        Me.Controls.Add(Me.cboRight12)
        Me.Controls.Add(Me.cboRight11)
        Me.Controls.Add(Me.cboRight10)
        Me.Controls.Add(Me.cboRight9)
        Me.Controls.Add(Me.cboRight8)
        Me.Controls.Add(Me.cboRight7)
        Me.Controls.Add(Me.cboRight6)
        Me.Controls.Add(Me.cboRight5)
        Me.Controls.Add(Me.cboRight4)
        Me.Controls.Add(Me.cboRight3)
        Me.Controls.Add(Me.cboRight2)
        Me.Controls.Add(Me.cboRight1)
        Me.Controls.Add(Me.cboLeft16)
        Me.Controls.Add(Me.cboLeft15)
        Me.Controls.Add(Me.cboLeft14)
        Me.Controls.Add(Me.cboLeft13)
        Me.Controls.Add(Me.cboLeft12)
        Me.Controls.Add(Me.cboLeft11)
        Me.Controls.Add(Me.cboLeft10)
        Me.Controls.Add(Me.cboLeft9)
        Me.Controls.Add(Me.cboLeft8)
        Me.Controls.Add(Me.cboLeft7)
        Me.Controls.Add(Me.cboLeft6)
        Me.Controls.Add(Me.cboLeft5)
        Me.Controls.Add(Me.cboLeft4)
        Me.Controls.Add(Me.cboLeft3)
        Me.Controls.Add(Me.cboLeft2)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblRight)
        Me.Controls.Add(Me.cboLeft1)
        Me.Controls.Add(Me.lblLeft)
        Me.Controls.Add(Me.btnSetDefault)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsKneeboardMulti"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kneeboard Selection"
        Me.TopMost = True
        CType(Me.numPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPreview.ResumeLayout(False)
        Me.grpPreview.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents cboLeft1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents cboLeft2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeft9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight9 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRight1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblLeft1 As System.Windows.Forms.Label
    Friend WithEvents lblLeft2 As System.Windows.Forms.Label
    Friend WithEvents lblLeft3 As System.Windows.Forms.Label
    Friend WithEvents lblLeft4 As System.Windows.Forms.Label
    Friend WithEvents lblLeft8 As System.Windows.Forms.Label
    Friend WithEvents lblLeft7 As System.Windows.Forms.Label
    Friend WithEvents lblLeft6 As System.Windows.Forms.Label
    Friend WithEvents lblLeft5 As System.Windows.Forms.Label
    Friend WithEvents lblLeft12 As System.Windows.Forms.Label
    Friend WithEvents lblLeft11 As System.Windows.Forms.Label
    Friend WithEvents lblLeft10 As System.Windows.Forms.Label
    Friend WithEvents lblLeft9 As System.Windows.Forms.Label
    Friend WithEvents lblLeft16 As System.Windows.Forms.Label
    Friend WithEvents lblLeft15 As System.Windows.Forms.Label
    Friend WithEvents lblLeft14 As System.Windows.Forms.Label
    Friend WithEvents lblLeft13 As System.Windows.Forms.Label
    Friend WithEvents lblRight16 As System.Windows.Forms.Label
    Friend WithEvents lblRight15 As System.Windows.Forms.Label
    Friend WithEvents lblRight14 As System.Windows.Forms.Label
    Friend WithEvents lblRight13 As System.Windows.Forms.Label
    Friend WithEvents lblRight12 As System.Windows.Forms.Label
    Friend WithEvents lblRight11 As System.Windows.Forms.Label
    Friend WithEvents lblRight10 As System.Windows.Forms.Label
    Friend WithEvents lblRight9 As System.Windows.Forms.Label
    Friend WithEvents lblRight8 As System.Windows.Forms.Label
    Friend WithEvents lblRight7 As System.Windows.Forms.Label
    Friend WithEvents lblRight6 As System.Windows.Forms.Label
    Friend WithEvents lblRight5 As System.Windows.Forms.Label
    Friend WithEvents lblRight4 As System.Windows.Forms.Label
    Friend WithEvents lblRight3 As System.Windows.Forms.Label
    Friend WithEvents lblRight2 As System.Windows.Forms.Label
    Friend WithEvents lblRight1 As System.Windows.Forms.Label
    Friend WithEvents btnSetDefault As System.Windows.Forms.Button
    Friend WithEvents lblShowingLeft As System.Windows.Forms.Label
    Friend WithEvents lblShowingRight As System.Windows.Forms.Label
    Friend WithEvents btnBrowsePicture As System.Windows.Forms.Button
    Friend WithEvents numPage As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnLeftInsert As System.Windows.Forms.Button
    Friend WithEvents grpPreview As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancelPreview As System.Windows.Forms.Button
    Friend WithEvents btnRightInsert As System.Windows.Forms.Button
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents lblPage As System.Windows.Forms.Label
End Class
