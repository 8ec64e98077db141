Option Strict Off
Option Explicit On
Partial Friend Class DB8152EcamTab54
	Inherits System.Windows.Forms.Form
	
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        'Ecam_Table_Master8
        '
        Ecam_Table_Master8.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master8.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master8.Enabled = False
        Ecam_Table_Master8.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master8.Location = New System.Drawing.Point(32, 368)
        Ecam_Table_Master8.MaxLength = 0
        Ecam_Table_Master8.Name = "Ecam_Table_Master8"
        Ecam_Table_Master8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master8.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master8.TabIndex = 328
        Ecam_Table_Master8.Text = ""
        '
        'Ecam_Table_no7
        '
        Ecam_Table_no7.AcceptsReturn = True
        Ecam_Table_no7.AutoSize = False
        Ecam_Table_no7.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no7.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no7.Enabled = False
        Ecam_Table_no7.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no7.Location = New System.Drawing.Point(8, 344)
        Ecam_Table_no7.MaxLength = 0
        Ecam_Table_no7.Name = "Ecam_Table_no7"
        Ecam_Table_no7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no7.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no7.TabIndex = 327
        Ecam_Table_no7.Text = "7"
        '
        'Ecam_Table_Slave7
        '
        Ecam_Table_Slave7.AcceptsReturn = True
        Ecam_Table_Slave7.AutoSize = False
        Ecam_Table_Slave7.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave7.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave7.Enabled = False
        Ecam_Table_Slave7.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave7.Location = New System.Drawing.Point(80, 344)
        Ecam_Table_Slave7.MaxLength = 0
        Ecam_Table_Slave7.Name = "Ecam_Table_Slave7"
        Ecam_Table_Slave7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave7.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave7.TabIndex = 325
        Ecam_Table_Slave7.Text = "36000"
        '
        'Ecam_Table_Master7
        '
        Ecam_Table_Master7.AcceptsReturn = True
        Ecam_Table_Master7.AutoSize = False
        Ecam_Table_Master7.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master7.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master7.Enabled = False
        Ecam_Table_Master7.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master7.Location = New System.Drawing.Point(32, 344)
        Ecam_Table_Master7.MaxLength = 0
        Ecam_Table_Master7.Name = "Ecam_Table_Master7"
        Ecam_Table_Master7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master7.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master7.TabIndex = 323
        Ecam_Table_Master7.Text = "330"
        '
        'Ecam_Table_no128
        '
        Ecam_Table_no128.AcceptsReturn = True
        Ecam_Table_no128.AutoSize = False
        Ecam_Table_no128.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no128.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no128.Enabled = False
        Ecam_Table_no128.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no128.Location = New System.Drawing.Point(824, 512)
        Ecam_Table_no128.MaxLength = 0
        Ecam_Table_no128.Name = "Ecam_Table_no128"
        Ecam_Table_no128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no128.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no128.TabIndex = 610
        Ecam_Table_no128.Text = "128"
        '
        'Ecam_Table_Slave128
        '
        Ecam_Table_Slave128.AcceptsReturn = True
        Ecam_Table_Slave128.AutoSize = False
        Ecam_Table_Slave128.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave128.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave128.Enabled = False
        Ecam_Table_Slave128.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave128.Location = New System.Drawing.Point(896, 512)
        Ecam_Table_Slave128.MaxLength = 0
        Ecam_Table_Slave128.Name = "Ecam_Table_Slave128"
        Ecam_Table_Slave128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave128.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave128.TabIndex = 609
        Ecam_Table_Slave128.Text = ""
        '
        'Ecam_Table_Master128
        '
        Ecam_Table_Master128.AcceptsReturn = True
        Ecam_Table_Master128.AutoSize = False
        Ecam_Table_Master128.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master128.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master128.Enabled = False
        Ecam_Table_Master128.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master128.Location = New System.Drawing.Point(848, 512)
        Ecam_Table_Master128.MaxLength = 0
        Ecam_Table_Master128.Name = "Ecam_Table_Master128"
        Ecam_Table_Master128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master128.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master128.TabIndex = 608
        Ecam_Table_Master128.Text = ""
        '
        'Ecam_Table_no127
        '
        Ecam_Table_no127.AcceptsReturn = True
        Ecam_Table_no127.AutoSize = False
        Ecam_Table_no127.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no127.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no127.Enabled = False
        Ecam_Table_no127.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no127.Location = New System.Drawing.Point(824, 488)
        Ecam_Table_no127.MaxLength = 0
        Ecam_Table_no127.Name = "Ecam_Table_no127"
        Ecam_Table_no127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no127.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no127.TabIndex = 607
        Ecam_Table_no127.Text = "127"
        '
        'Ecam_Table_Slave127
        '
        Ecam_Table_Slave127.AcceptsReturn = True
        Ecam_Table_Slave127.AutoSize = False
        Ecam_Table_Slave127.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave127.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave127.Enabled = False
        Ecam_Table_Slave127.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave127.Location = New System.Drawing.Point(896, 488)
        Ecam_Table_Slave127.MaxLength = 0
        Ecam_Table_Slave127.Name = "Ecam_Table_Slave127"
        Ecam_Table_Slave127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave127.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave127.TabIndex = 606
        Ecam_Table_Slave127.Text = ""
        '
        'Ecam_Table_Master127
        '
        Ecam_Table_Master127.AcceptsReturn = True
        Ecam_Table_Master127.AutoSize = False
        Ecam_Table_Master127.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master127.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master127.Enabled = False
        Ecam_Table_Master127.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master127.Location = New System.Drawing.Point(848, 488)
        Ecam_Table_Master127.MaxLength = 0
        Ecam_Table_Master127.Name = "Ecam_Table_Master127"
        Ecam_Table_Master127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master127.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master127.TabIndex = 605
        Ecam_Table_Master127.Text = ""
        '
        'Ecam_Table_no110
        '
        Ecam_Table_no110.AcceptsReturn = True
        Ecam_Table_no110.AutoSize = False
        Ecam_Table_no110.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no110.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no110.Enabled = False
        Ecam_Table_no110.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no110.Location = New System.Drawing.Point(688, 536)
        Ecam_Table_no110.MaxLength = 0
        Ecam_Table_no110.Name = "Ecam_Table_no110"
        Ecam_Table_no110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no110.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no110.TabIndex = 604
        Ecam_Table_no110.Text = "110"
        '
        'Ecam_Table_Slave110
        '
        Ecam_Table_Slave110.AcceptsReturn = True
        Ecam_Table_Slave110.AutoSize = False
        Ecam_Table_Slave110.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave110.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave110.Enabled = False
        Ecam_Table_Slave110.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave110.Location = New System.Drawing.Point(760, 536)
        Ecam_Table_Slave110.MaxLength = 0
        Ecam_Table_Slave110.Name = "Ecam_Table_Slave110"
        Ecam_Table_Slave110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave110.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave110.TabIndex = 603
        Ecam_Table_Slave110.Text = ""
        '
        'Ecam_Table_Master110
        '
        Ecam_Table_Master110.AcceptsReturn = True
        Ecam_Table_Master110.AutoSize = False
        Ecam_Table_Master110.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master110.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master110.Enabled = False
        Ecam_Table_Master110.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master110.Location = New System.Drawing.Point(712, 536)
        Ecam_Table_Master110.MaxLength = 0
        Ecam_Table_Master110.Name = "Ecam_Table_Master110"
        Ecam_Table_Master110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master110.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master110.TabIndex = 602
        Ecam_Table_Master110.Text = ""
        '
        'Ecam_Table_no109
        '
        Ecam_Table_no109.AcceptsReturn = True
        Ecam_Table_no109.AutoSize = False
        Ecam_Table_no109.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no109.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no109.Enabled = False
        Ecam_Table_no109.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no109.Location = New System.Drawing.Point(688, 512)
        Ecam_Table_no109.MaxLength = 0
        Ecam_Table_no109.Name = "Ecam_Table_no109"
        Ecam_Table_no109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no109.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no109.TabIndex = 601
        Ecam_Table_no109.Text = "109"
        '
        'Ecam_Table_Slave109
        '
        Ecam_Table_Slave109.AcceptsReturn = True
        Ecam_Table_Slave109.AutoSize = False
        Ecam_Table_Slave109.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave109.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave109.Enabled = False
        Ecam_Table_Slave109.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave109.Location = New System.Drawing.Point(760, 512)
        Ecam_Table_Slave109.MaxLength = 0
        Ecam_Table_Slave109.Name = "Ecam_Table_Slave109"
        Ecam_Table_Slave109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave109.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave109.TabIndex = 600
        Ecam_Table_Slave109.Text = ""
        '
        'Ecam_Table_Master109
        '
        Ecam_Table_Master109.AcceptsReturn = True
        Ecam_Table_Master109.AutoSize = False
        Ecam_Table_Master109.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master109.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master109.Enabled = False
        Ecam_Table_Master109.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master109.Location = New System.Drawing.Point(712, 512)
        Ecam_Table_Master109.MaxLength = 0
        Ecam_Table_Master109.Name = "Ecam_Table_Master109"
        Ecam_Table_Master109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master109.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master109.TabIndex = 599
        Ecam_Table_Master109.Text = ""
        '
        'Ecam_Table_no108
        '
        Ecam_Table_no108.AcceptsReturn = True
        Ecam_Table_no108.AutoSize = False
        Ecam_Table_no108.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no108.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no108.Enabled = False
        Ecam_Table_no108.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no108.Location = New System.Drawing.Point(688, 488)
        Ecam_Table_no108.MaxLength = 0
        Ecam_Table_no108.Name = "Ecam_Table_no108"
        Ecam_Table_no108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no108.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no108.TabIndex = 598
        Ecam_Table_no108.Text = "108"
        '
        'Ecam_Table_Slave108
        '
        Ecam_Table_Slave108.AcceptsReturn = True
        Ecam_Table_Slave108.AutoSize = False
        Ecam_Table_Slave108.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave108.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave108.Enabled = False
        Ecam_Table_Slave108.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave108.Location = New System.Drawing.Point(760, 488)
        Ecam_Table_Slave108.MaxLength = 0
        Ecam_Table_Slave108.Name = "Ecam_Table_Slave108"
        Ecam_Table_Slave108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave108.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave108.TabIndex = 597
        Ecam_Table_Slave108.Text = ""
        '
        'Ecam_Table_Master108
        '
        Ecam_Table_Master108.AcceptsReturn = True
        Ecam_Table_Master108.AutoSize = False
        Ecam_Table_Master108.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master108.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master108.Enabled = False
        Ecam_Table_Master108.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master108.Location = New System.Drawing.Point(712, 488)
        Ecam_Table_Master108.MaxLength = 0
        Ecam_Table_Master108.Name = "Ecam_Table_Master108"
        Ecam_Table_Master108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master108.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master108.TabIndex = 596
        Ecam_Table_Master108.Text = ""
        '
        'Ecam_Table_no107
        '
        Ecam_Table_no107.AcceptsReturn = True
        Ecam_Table_no107.AutoSize = False
        Ecam_Table_no107.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no107.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no107.Enabled = False
        Ecam_Table_no107.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no107.Location = New System.Drawing.Point(688, 464)
        Ecam_Table_no107.MaxLength = 0
        Ecam_Table_no107.Name = "Ecam_Table_no107"
        Ecam_Table_no107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no107.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no107.TabIndex = 595
        Ecam_Table_no107.Text = "107"
        '
        'Ecam_Table_Slave107
        '
        Ecam_Table_Slave107.AcceptsReturn = True
        Ecam_Table_Slave107.AutoSize = False
        Ecam_Table_Slave107.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave107.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave107.Enabled = False
        Ecam_Table_Slave107.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave107.Location = New System.Drawing.Point(760, 464)
        Ecam_Table_Slave107.MaxLength = 0
        Ecam_Table_Slave107.Name = "Ecam_Table_Slave107"
        Ecam_Table_Slave107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave107.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave107.TabIndex = 594
        Ecam_Table_Slave107.Text = ""
        '
        'Ecam_Table_Master107
        '
        Ecam_Table_Master107.AcceptsReturn = True
        Ecam_Table_Master107.AutoSize = False
        Ecam_Table_Master107.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master107.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master107.Enabled = False
        Ecam_Table_Master107.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master107.Location = New System.Drawing.Point(712, 464)
        Ecam_Table_Master107.MaxLength = 0
        Ecam_Table_Master107.Name = "Ecam_Table_Master107"
        Ecam_Table_Master107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master107.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master107.TabIndex = 593
        Ecam_Table_Master107.Text = ""
        '
        'Ecam_Table_no106
        '
        Ecam_Table_no106.AcceptsReturn = True
        Ecam_Table_no106.AutoSize = False
        Ecam_Table_no106.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no106.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no106.Enabled = False
        Ecam_Table_no106.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no106.Location = New System.Drawing.Point(688, 440)
        Ecam_Table_no106.MaxLength = 0
        Ecam_Table_no106.Name = "Ecam_Table_no106"
        Ecam_Table_no106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no106.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no106.TabIndex = 592
        Ecam_Table_no106.Text = "106"
        '
        'Ecam_Table_Slave106
        '
        Ecam_Table_Slave106.AcceptsReturn = True
        Ecam_Table_Slave106.AutoSize = False
        Ecam_Table_Slave106.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave106.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave106.Enabled = False
        Ecam_Table_Slave106.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave106.Location = New System.Drawing.Point(760, 440)
        Ecam_Table_Slave106.MaxLength = 0
        Ecam_Table_Slave106.Name = "Ecam_Table_Slave106"
        Ecam_Table_Slave106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave106.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave106.TabIndex = 591
        Ecam_Table_Slave106.Text = ""
        '
        'Ecam_Table_Master106
        '
        Ecam_Table_Master106.AcceptsReturn = True
        Ecam_Table_Master106.AutoSize = False
        Ecam_Table_Master106.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master106.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master106.Enabled = False
        Ecam_Table_Master106.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master106.Location = New System.Drawing.Point(712, 440)
        Ecam_Table_Master106.MaxLength = 0
        Ecam_Table_Master106.Name = "Ecam_Table_Master106"
        Ecam_Table_Master106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master106.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master106.TabIndex = 590
        Ecam_Table_Master106.Text = ""
        '
        'Ecam_Table_no105
        '
        Ecam_Table_no105.AcceptsReturn = True
        Ecam_Table_no105.AutoSize = False
        Ecam_Table_no105.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no105.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no105.Enabled = False
        Ecam_Table_no105.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no105.Location = New System.Drawing.Point(688, 416)
        Ecam_Table_no105.MaxLength = 0
        Ecam_Table_no105.Name = "Ecam_Table_no105"
        Ecam_Table_no105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no105.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no105.TabIndex = 589
        Ecam_Table_no105.Text = "105"
        '
        'Ecam_Table_Slave105
        '
        Ecam_Table_Slave105.AcceptsReturn = True
        Ecam_Table_Slave105.AutoSize = False
        Ecam_Table_Slave105.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave105.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave105.Enabled = False
        Ecam_Table_Slave105.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave105.Location = New System.Drawing.Point(760, 416)
        Ecam_Table_Slave105.MaxLength = 0
        Ecam_Table_Slave105.Name = "Ecam_Table_Slave105"
        Ecam_Table_Slave105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave105.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave105.TabIndex = 588
        Ecam_Table_Slave105.Text = ""
        '
        'Ecam_Table_Master105
        '
        Ecam_Table_Master105.AcceptsReturn = True
        Ecam_Table_Master105.AutoSize = False
        Ecam_Table_Master105.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master105.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master105.Enabled = False
        Ecam_Table_Master105.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master105.Location = New System.Drawing.Point(712, 416)
        Ecam_Table_Master105.MaxLength = 0
        Ecam_Table_Master105.Name = "Ecam_Table_Master105"
        Ecam_Table_Master105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master105.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master105.TabIndex = 587
        Ecam_Table_Master105.Text = ""
        '
        'Ecam_Table_no88
        '
        Ecam_Table_no88.AcceptsReturn = True
        Ecam_Table_no88.AutoSize = False
        Ecam_Table_no88.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no88.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no88.Enabled = False
        Ecam_Table_no88.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no88.Location = New System.Drawing.Point(552, 464)
        Ecam_Table_no88.MaxLength = 0
        Ecam_Table_no88.Name = "Ecam_Table_no88"
        Ecam_Table_no88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no88.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no88.TabIndex = 586
        Ecam_Table_no88.Text = "88"
        '
        'Ecam_Table_Slave88
        '
        Ecam_Table_Slave88.AcceptsReturn = True
        Ecam_Table_Slave88.AutoSize = False
        Ecam_Table_Slave88.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave88.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave88.Enabled = False
        Ecam_Table_Slave88.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave88.Location = New System.Drawing.Point(624, 464)
        Ecam_Table_Slave88.MaxLength = 0
        Ecam_Table_Slave88.Name = "Ecam_Table_Slave88"
        Ecam_Table_Slave88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave88.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave88.TabIndex = 585
        Ecam_Table_Slave88.Text = ""
        '
        'Ecam_Table_Master88
        '
        Ecam_Table_Master88.AcceptsReturn = True
        Ecam_Table_Master88.AutoSize = False
        Ecam_Table_Master88.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master88.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master88.Enabled = False
        Ecam_Table_Master88.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master88.Location = New System.Drawing.Point(576, 464)
        Ecam_Table_Master88.MaxLength = 0
        Ecam_Table_Master88.Name = "Ecam_Table_Master88"
        Ecam_Table_Master88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master88.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master88.TabIndex = 584
        Ecam_Table_Master88.Text = ""
        '
        'Ecam_Table_no87
        '
        Ecam_Table_no87.AcceptsReturn = True
        Ecam_Table_no87.AutoSize = False
        Ecam_Table_no87.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no87.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no87.Enabled = False
        Ecam_Table_no87.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no87.Location = New System.Drawing.Point(552, 440)
        Ecam_Table_no87.MaxLength = 0
        Ecam_Table_no87.Name = "Ecam_Table_no87"
        Ecam_Table_no87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no87.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no87.TabIndex = 583
        Ecam_Table_no87.Text = "87"
        '
        'Ecam_Table_Slave87
        '
        Ecam_Table_Slave87.AcceptsReturn = True
        Ecam_Table_Slave87.AutoSize = False
        Ecam_Table_Slave87.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave87.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave87.Enabled = False
        Ecam_Table_Slave87.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave87.Location = New System.Drawing.Point(624, 440)
        Ecam_Table_Slave87.MaxLength = 0
        Ecam_Table_Slave87.Name = "Ecam_Table_Slave87"
        Ecam_Table_Slave87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave87.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave87.TabIndex = 582
        Ecam_Table_Slave87.Text = ""
        '
        'Ecam_Table_Master87
        '
        Ecam_Table_Master87.AcceptsReturn = True
        Ecam_Table_Master87.AutoSize = False
        Ecam_Table_Master87.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master87.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master87.Enabled = False
        Ecam_Table_Master87.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master87.Location = New System.Drawing.Point(576, 440)
        Ecam_Table_Master87.MaxLength = 0
        Ecam_Table_Master87.Name = "Ecam_Table_Master87"
        Ecam_Table_Master87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master87.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master87.TabIndex = 581
        Ecam_Table_Master87.Text = ""
        '
        'Ecam_Table_no86
        '
        Ecam_Table_no86.AcceptsReturn = True
        Ecam_Table_no86.AutoSize = False
        Ecam_Table_no86.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no86.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no86.Enabled = False
        Ecam_Table_no86.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no86.Location = New System.Drawing.Point(552, 416)
        Ecam_Table_no86.MaxLength = 0
        Ecam_Table_no86.Name = "Ecam_Table_no86"
        Ecam_Table_no86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no86.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no86.TabIndex = 580
        Ecam_Table_no86.Text = "86"
        '
        'Ecam_Table_Slave86
        '
        Ecam_Table_Slave86.AcceptsReturn = True
        Ecam_Table_Slave86.AutoSize = False
        Ecam_Table_Slave86.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave86.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave86.Enabled = False
        Ecam_Table_Slave86.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave86.Location = New System.Drawing.Point(624, 416)
        Ecam_Table_Slave86.MaxLength = 0
        Ecam_Table_Slave86.Name = "Ecam_Table_Slave86"
        Ecam_Table_Slave86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave86.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave86.TabIndex = 579
        Ecam_Table_Slave86.Text = ""
        '
        'Ecam_Table_Master86
        '
        Ecam_Table_Master86.AcceptsReturn = True
        Ecam_Table_Master86.AutoSize = False
        Ecam_Table_Master86.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master86.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master86.Enabled = False
        Ecam_Table_Master86.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master86.Location = New System.Drawing.Point(576, 416)
        Ecam_Table_Master86.MaxLength = 0
        Ecam_Table_Master86.Name = "Ecam_Table_Master86"
        Ecam_Table_Master86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master86.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master86.TabIndex = 578
        Ecam_Table_Master86.Text = ""
        '
        'Ecam_Table_no85
        '
        Ecam_Table_no85.AcceptsReturn = True
        Ecam_Table_no85.AutoSize = False
        Ecam_Table_no85.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no85.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no85.Enabled = False
        Ecam_Table_no85.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no85.Location = New System.Drawing.Point(552, 392)
        Ecam_Table_no85.MaxLength = 0
        Ecam_Table_no85.Name = "Ecam_Table_no85"
        Ecam_Table_no85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no85.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no85.TabIndex = 577
        Ecam_Table_no85.Text = "85"
        '
        'Ecam_Table_Slave85
        '
        Ecam_Table_Slave85.AcceptsReturn = True
        Ecam_Table_Slave85.AutoSize = False
        Ecam_Table_Slave85.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave85.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave85.Enabled = False
        Ecam_Table_Slave85.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave85.Location = New System.Drawing.Point(624, 392)
        Ecam_Table_Slave85.MaxLength = 0
        Ecam_Table_Slave85.Name = "Ecam_Table_Slave85"
        Ecam_Table_Slave85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave85.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave85.TabIndex = 576
        Ecam_Table_Slave85.Text = ""
        '
        'Ecam_Table_Master85
        '
        Ecam_Table_Master85.AcceptsReturn = True
        Ecam_Table_Master85.AutoSize = False
        Ecam_Table_Master85.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master85.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master85.Enabled = False
        Ecam_Table_Master85.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master85.Location = New System.Drawing.Point(576, 392)
        Ecam_Table_Master85.MaxLength = 0
        Ecam_Table_Master85.Name = "Ecam_Table_Master85"
        Ecam_Table_Master85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master85.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master85.TabIndex = 575
        Ecam_Table_Master85.Text = ""
        '
        'Ecam_Table_no84
        '
        Ecam_Table_no84.AcceptsReturn = True
        Ecam_Table_no84.AutoSize = False
        Ecam_Table_no84.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no84.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no84.Enabled = False
        Ecam_Table_no84.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no84.Location = New System.Drawing.Point(552, 368)
        Ecam_Table_no84.MaxLength = 0
        Ecam_Table_no84.Name = "Ecam_Table_no84"
        Ecam_Table_no84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no84.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no84.TabIndex = 574
        Ecam_Table_no84.Text = "84"
        '
        'Ecam_Table_Slave84
        '
        Ecam_Table_Slave84.AcceptsReturn = True
        Ecam_Table_Slave84.AutoSize = False
        Ecam_Table_Slave84.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave84.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave84.Enabled = False
        Ecam_Table_Slave84.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave84.Location = New System.Drawing.Point(624, 368)
        Ecam_Table_Slave84.MaxLength = 0
        Ecam_Table_Slave84.Name = "Ecam_Table_Slave84"
        Ecam_Table_Slave84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave84.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave84.TabIndex = 573
        Ecam_Table_Slave84.Text = ""
        '
        'Ecam_Table_Master84
        '
        Ecam_Table_Master84.AcceptsReturn = True
        Ecam_Table_Master84.AutoSize = False
        Ecam_Table_Master84.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master84.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master84.Enabled = False
        Ecam_Table_Master84.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master84.Location = New System.Drawing.Point(576, 368)
        Ecam_Table_Master84.MaxLength = 0
        Ecam_Table_Master84.Name = "Ecam_Table_Master84"
        Ecam_Table_Master84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master84.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master84.TabIndex = 572
        Ecam_Table_Master84.Text = ""
        '
        'Ecam_Table_no83
        '
        Ecam_Table_no83.AcceptsReturn = True
        Ecam_Table_no83.AutoSize = False
        Ecam_Table_no83.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no83.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no83.Enabled = False
        Ecam_Table_no83.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no83.Location = New System.Drawing.Point(552, 344)
        Ecam_Table_no83.MaxLength = 0
        Ecam_Table_no83.Name = "Ecam_Table_no83"
        Ecam_Table_no83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no83.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no83.TabIndex = 571
        Ecam_Table_no83.Text = "83"
        '
        'Ecam_Table_Slave83
        '
        Ecam_Table_Slave83.AcceptsReturn = True
        Ecam_Table_Slave83.AutoSize = False
        Ecam_Table_Slave83.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave83.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave83.Enabled = False
        Ecam_Table_Slave83.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave83.Location = New System.Drawing.Point(624, 344)
        Ecam_Table_Slave83.MaxLength = 0
        Ecam_Table_Slave83.Name = "Ecam_Table_Slave83"
        Ecam_Table_Slave83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave83.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave83.TabIndex = 570
        Ecam_Table_Slave83.Text = ""
        '
        'Ecam_Table_Master83
        '
        Ecam_Table_Master83.AcceptsReturn = True
        Ecam_Table_Master83.AutoSize = False
        Ecam_Table_Master83.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master83.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master83.Enabled = False
        Ecam_Table_Master83.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master83.Location = New System.Drawing.Point(576, 344)
        Ecam_Table_Master83.MaxLength = 0
        Ecam_Table_Master83.Name = "Ecam_Table_Master83"
        Ecam_Table_Master83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master83.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master83.TabIndex = 569
        Ecam_Table_Master83.Text = ""
        '
        'Ecam_Table_no66
        '
        Ecam_Table_no66.AcceptsReturn = True
        Ecam_Table_no66.AutoSize = False
        Ecam_Table_no66.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no66.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no66.Enabled = False
        Ecam_Table_no66.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no66.Location = New System.Drawing.Point(416, 392)
        Ecam_Table_no66.MaxLength = 0
        Ecam_Table_no66.Name = "Ecam_Table_no66"
        Ecam_Table_no66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no66.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no66.TabIndex = 568
        Ecam_Table_no66.Text = "66"
        '
        'Ecam_Table_Slave66
        '
        Ecam_Table_Slave66.AcceptsReturn = True
        Ecam_Table_Slave66.AutoSize = False
        Ecam_Table_Slave66.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave66.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave66.Enabled = False
        Ecam_Table_Slave66.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave66.Location = New System.Drawing.Point(488, 392)
        Ecam_Table_Slave66.MaxLength = 0
        Ecam_Table_Slave66.Name = "Ecam_Table_Slave66"
        Ecam_Table_Slave66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave66.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave66.TabIndex = 567
        Ecam_Table_Slave66.Text = ""
        '
        'Ecam_Table_Master66
        '
        Ecam_Table_Master66.AcceptsReturn = True
        Ecam_Table_Master66.AutoSize = False
        Ecam_Table_Master66.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master66.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master66.Enabled = False
        Ecam_Table_Master66.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master66.Location = New System.Drawing.Point(440, 392)
        Ecam_Table_Master66.MaxLength = 0
        Ecam_Table_Master66.Name = "Ecam_Table_Master66"
        Ecam_Table_Master66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master66.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master66.TabIndex = 566
        Ecam_Table_Master66.Text = ""
        '
        'Ecam_Table_no65
        '
        Ecam_Table_no65.AcceptsReturn = True
        Ecam_Table_no65.AutoSize = False
        Ecam_Table_no65.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no65.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no65.Enabled = False
        Ecam_Table_no65.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no65.Location = New System.Drawing.Point(416, 368)
        Ecam_Table_no65.MaxLength = 0
        Ecam_Table_no65.Name = "Ecam_Table_no65"
        Ecam_Table_no65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no65.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no65.TabIndex = 565
        Ecam_Table_no65.Text = "65"
        '
        'Ecam_Table_Slave65
        '
        Ecam_Table_Slave65.AcceptsReturn = True
        Ecam_Table_Slave65.AutoSize = False
        Ecam_Table_Slave65.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave65.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave65.Enabled = False
        Ecam_Table_Slave65.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave65.Location = New System.Drawing.Point(488, 368)
        Ecam_Table_Slave65.MaxLength = 0
        Ecam_Table_Slave65.Name = "Ecam_Table_Slave65"
        Ecam_Table_Slave65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave65.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave65.TabIndex = 564
        Ecam_Table_Slave65.Text = ""
        '
        'Ecam_Table_Master65
        '
        Ecam_Table_Master65.AcceptsReturn = True
        Ecam_Table_Master65.AutoSize = False
        Ecam_Table_Master65.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master65.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master65.Enabled = False
        Ecam_Table_Master65.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master65.Location = New System.Drawing.Point(440, 368)
        Ecam_Table_Master65.MaxLength = 0
        Ecam_Table_Master65.Name = "Ecam_Table_Master65"
        Ecam_Table_Master65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master65.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master65.TabIndex = 563
        Ecam_Table_Master65.Text = ""
        '
        'Ecam_Table_no64
        '
        Ecam_Table_no64.AcceptsReturn = True
        Ecam_Table_no64.AutoSize = False
        Ecam_Table_no64.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no64.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no64.Enabled = False
        Ecam_Table_no64.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no64.Location = New System.Drawing.Point(416, 344)
        Ecam_Table_no64.MaxLength = 0
        Ecam_Table_no64.Name = "Ecam_Table_no64"
        Ecam_Table_no64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no64.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no64.TabIndex = 562
        Ecam_Table_no64.Text = "64"
        '
        'Ecam_Table_Slave64
        '
        Ecam_Table_Slave64.AcceptsReturn = True
        Ecam_Table_Slave64.AutoSize = False
        Ecam_Table_Slave64.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave64.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave64.Enabled = False
        Ecam_Table_Slave64.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave64.Location = New System.Drawing.Point(488, 344)
        Ecam_Table_Slave64.MaxLength = 0
        Ecam_Table_Slave64.Name = "Ecam_Table_Slave64"
        Ecam_Table_Slave64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave64.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave64.TabIndex = 561
        Ecam_Table_Slave64.Text = ""
        '
        'Ecam_Table_Master64
        '
        Ecam_Table_Master64.AcceptsReturn = True
        Ecam_Table_Master64.AutoSize = False
        Ecam_Table_Master64.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master64.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master64.Enabled = False
        Ecam_Table_Master64.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master64.Location = New System.Drawing.Point(440, 344)
        Ecam_Table_Master64.MaxLength = 0
        Ecam_Table_Master64.Name = "Ecam_Table_Master64"
        Ecam_Table_Master64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master64.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master64.TabIndex = 560
        Ecam_Table_Master64.Text = ""
        '
        'Ecam_Table_no63
        '
        Ecam_Table_no63.AcceptsReturn = True
        Ecam_Table_no63.AutoSize = False
        Ecam_Table_no63.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no63.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no63.Enabled = False
        Ecam_Table_no63.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no63.Location = New System.Drawing.Point(416, 320)
        Ecam_Table_no63.MaxLength = 0
        Ecam_Table_no63.Name = "Ecam_Table_no63"
        Ecam_Table_no63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no63.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no63.TabIndex = 559
        Ecam_Table_no63.Text = "63"
        '
        'Ecam_Table_Slave63
        '
        Ecam_Table_Slave63.AcceptsReturn = True
        Ecam_Table_Slave63.AutoSize = False
        Ecam_Table_Slave63.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave63.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave63.Enabled = False
        Ecam_Table_Slave63.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave63.Location = New System.Drawing.Point(488, 320)
        Ecam_Table_Slave63.MaxLength = 0
        Ecam_Table_Slave63.Name = "Ecam_Table_Slave63"
        Ecam_Table_Slave63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave63.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave63.TabIndex = 558
        Ecam_Table_Slave63.Text = ""
        '
        'Ecam_Table_Master63
        '
        Ecam_Table_Master63.AcceptsReturn = True
        Ecam_Table_Master63.AutoSize = False
        Ecam_Table_Master63.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master63.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master63.Enabled = False
        Ecam_Table_Master63.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master63.Location = New System.Drawing.Point(440, 320)
        Ecam_Table_Master63.MaxLength = 0
        Ecam_Table_Master63.Name = "Ecam_Table_Master63"
        Ecam_Table_Master63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master63.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master63.TabIndex = 557
        Ecam_Table_Master63.Text = ""
        '
        'Ecam_Table_no62
        '
        Ecam_Table_no62.AcceptsReturn = True
        Ecam_Table_no62.AutoSize = False
        Ecam_Table_no62.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no62.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no62.Enabled = False
        Ecam_Table_no62.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no62.Location = New System.Drawing.Point(416, 296)
        Ecam_Table_no62.MaxLength = 0
        Ecam_Table_no62.Name = "Ecam_Table_no62"
        Ecam_Table_no62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no62.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no62.TabIndex = 556
        Ecam_Table_no62.Text = "62"
        '
        'Ecam_Table_Slave62
        '
        Ecam_Table_Slave62.AcceptsReturn = True
        Ecam_Table_Slave62.AutoSize = False
        Ecam_Table_Slave62.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave62.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave62.Enabled = False
        Ecam_Table_Slave62.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave62.Location = New System.Drawing.Point(488, 296)
        Ecam_Table_Slave62.MaxLength = 0
        Ecam_Table_Slave62.Name = "Ecam_Table_Slave62"
        Ecam_Table_Slave62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave62.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave62.TabIndex = 555
        Ecam_Table_Slave62.Text = ""
        '
        'Ecam_Table_Master62
        '
        Ecam_Table_Master62.AcceptsReturn = True
        Ecam_Table_Master62.AutoSize = False
        Ecam_Table_Master62.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master62.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master62.Enabled = False
        Ecam_Table_Master62.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master62.Location = New System.Drawing.Point(440, 296)
        Ecam_Table_Master62.MaxLength = 0
        Ecam_Table_Master62.Name = "Ecam_Table_Master62"
        Ecam_Table_Master62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master62.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master62.TabIndex = 554
        Ecam_Table_Master62.Text = ""
        '
        'Ecam_Table_no61
        '
        Ecam_Table_no61.AcceptsReturn = True
        Ecam_Table_no61.AutoSize = False
        Ecam_Table_no61.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no61.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no61.Enabled = False
        Ecam_Table_no61.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no61.Location = New System.Drawing.Point(416, 272)
        Ecam_Table_no61.MaxLength = 0
        Ecam_Table_no61.Name = "Ecam_Table_no61"
        Ecam_Table_no61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no61.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no61.TabIndex = 553
        Ecam_Table_no61.Text = "61"
        '
        'Ecam_Table_Slave61
        '
        Ecam_Table_Slave61.AcceptsReturn = True
        Ecam_Table_Slave61.AutoSize = False
        Ecam_Table_Slave61.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave61.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave61.Enabled = False
        Ecam_Table_Slave61.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave61.Location = New System.Drawing.Point(488, 272)
        Ecam_Table_Slave61.MaxLength = 0
        Ecam_Table_Slave61.Name = "Ecam_Table_Slave61"
        Ecam_Table_Slave61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave61.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave61.TabIndex = 552
        Ecam_Table_Slave61.Text = ""
        '
        'Ecam_Table_Master61
        '
        Ecam_Table_Master61.AcceptsReturn = True
        Ecam_Table_Master61.AutoSize = False
        Ecam_Table_Master61.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master61.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master61.Enabled = False
        Ecam_Table_Master61.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master61.Location = New System.Drawing.Point(440, 272)
        Ecam_Table_Master61.MaxLength = 0
        Ecam_Table_Master61.Name = "Ecam_Table_Master61"
        Ecam_Table_Master61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master61.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master61.TabIndex = 551
        Ecam_Table_Master61.Text = ""
        '
        'Ecam_Table_no44
        '
        Ecam_Table_no44.AcceptsReturn = True
        Ecam_Table_no44.AutoSize = False
        Ecam_Table_no44.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no44.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no44.Enabled = False
        Ecam_Table_no44.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no44.Location = New System.Drawing.Point(280, 320)
        Ecam_Table_no44.MaxLength = 0
    End Sub
End Class
