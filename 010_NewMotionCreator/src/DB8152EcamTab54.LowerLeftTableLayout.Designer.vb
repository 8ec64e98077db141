Partial Class DB8152EcamTab54
    Inherits System.Windows.Forms.Form

#Region "Windows Form デザイナーで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        '
        'Ecam_Table_no77
        '
        Ecam_Table_no77.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no77.Enabled = False
        Ecam_Table_no77.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no77.Location = New System.Drawing.Point(552, 200)
        Ecam_Table_no77.MaxLength = 0
        Ecam_Table_no77.Name = "Ecam_Table_no77"
        Ecam_Table_no77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no77.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no77.TabIndex = 399
        Ecam_Table_no77.Text = "77"
        '
        'Ecam_Table_Slave77
        '
        Ecam_Table_Slave77.AcceptsReturn = True
        Ecam_Table_Slave77.AutoSize = False
        Ecam_Table_Slave77.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave77.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave77.Enabled = False
        Ecam_Table_Slave77.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave77.Location = New System.Drawing.Point(624, 200)
        Ecam_Table_Slave77.MaxLength = 0
        Ecam_Table_Slave77.Name = "Ecam_Table_Slave77"
        Ecam_Table_Slave77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave77.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave77.TabIndex = 398
        Ecam_Table_Slave77.Text = ""
        '
        'Ecam_Table_Master77
        '
        Ecam_Table_Master77.AcceptsReturn = True
        Ecam_Table_Master77.AutoSize = False
        Ecam_Table_Master77.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master77.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master77.Enabled = False
        Ecam_Table_Master77.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master77.Location = New System.Drawing.Point(576, 200)
        Ecam_Table_Master77.MaxLength = 0
        Ecam_Table_Master77.Name = "Ecam_Table_Master77"
        Ecam_Table_Master77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master77.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master77.TabIndex = 397
        Ecam_Table_Master77.Text = ""
        '
        'Ecam_Table_no76
        '
        Ecam_Table_no76.AcceptsReturn = True
        Ecam_Table_no76.AutoSize = False
        Ecam_Table_no76.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no76.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no76.Enabled = False
        Ecam_Table_no76.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no76.Location = New System.Drawing.Point(416, 632)
        Ecam_Table_no76.MaxLength = 0
        Ecam_Table_no76.Name = "Ecam_Table_no76"
        Ecam_Table_no76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no76.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no76.TabIndex = 396
        Ecam_Table_no76.Text = "76"
        '
        'Ecam_Table_Slave76
        '
        Ecam_Table_Slave76.AcceptsReturn = True
        Ecam_Table_Slave76.AutoSize = False
        Ecam_Table_Slave76.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave76.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave76.Enabled = False
        Ecam_Table_Slave76.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave76.Location = New System.Drawing.Point(488, 632)
        Ecam_Table_Slave76.MaxLength = 0
        Ecam_Table_Slave76.Name = "Ecam_Table_Slave76"
        Ecam_Table_Slave76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave76.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave76.TabIndex = 395
        Ecam_Table_Slave76.Text = ""
        '
        'Ecam_Table_Master76
        '
        Ecam_Table_Master76.AcceptsReturn = True
        Ecam_Table_Master76.AutoSize = False
        Ecam_Table_Master76.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master76.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master76.Enabled = False
        Ecam_Table_Master76.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master76.Location = New System.Drawing.Point(440, 632)
        Ecam_Table_Master76.MaxLength = 0
        Ecam_Table_Master76.Name = "Ecam_Table_Master76"
        Ecam_Table_Master76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master76.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master76.TabIndex = 394
        Ecam_Table_Master76.Text = ""
        '
        'Ecam_Table_no75
        '
        Ecam_Table_no75.AcceptsReturn = True
        Ecam_Table_no75.AutoSize = False
        Ecam_Table_no75.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no75.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no75.Enabled = False
        Ecam_Table_no75.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no75.Location = New System.Drawing.Point(416, 608)
        Ecam_Table_no75.MaxLength = 0
        Ecam_Table_no75.Name = "Ecam_Table_no75"
        Ecam_Table_no75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no75.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no75.TabIndex = 393
        Ecam_Table_no75.Text = "75"
        '
        'Ecam_Table_Slave75
        '
        Ecam_Table_Slave75.AcceptsReturn = True
        Ecam_Table_Slave75.AutoSize = False
        Ecam_Table_Slave75.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave75.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave75.Enabled = False
        Ecam_Table_Slave75.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave75.Location = New System.Drawing.Point(488, 608)
        Ecam_Table_Slave75.MaxLength = 0
        Ecam_Table_Slave75.Name = "Ecam_Table_Slave75"
        Ecam_Table_Slave75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave75.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave75.TabIndex = 392
        Ecam_Table_Slave75.Text = ""
        '
        'Ecam_Table_Master75
        '
        Ecam_Table_Master75.AcceptsReturn = True
        Ecam_Table_Master75.AutoSize = False
        Ecam_Table_Master75.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master75.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master75.Enabled = False
        Ecam_Table_Master75.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master75.Location = New System.Drawing.Point(440, 608)
        Ecam_Table_Master75.MaxLength = 0
        Ecam_Table_Master75.Name = "Ecam_Table_Master75"
        Ecam_Table_Master75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master75.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master75.TabIndex = 391
        Ecam_Table_Master75.Text = ""
        '
        'Ecam_Table_no74
        '
        Ecam_Table_no74.AcceptsReturn = True
        Ecam_Table_no74.AutoSize = False
        Ecam_Table_no74.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no74.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no74.Enabled = False
        Ecam_Table_no74.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no74.Location = New System.Drawing.Point(416, 584)
        Ecam_Table_no74.MaxLength = 0
        Ecam_Table_no74.Name = "Ecam_Table_no74"
        Ecam_Table_no74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no74.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no74.TabIndex = 390
        Ecam_Table_no74.Text = "74"
        '
        'Ecam_Table_Slave74
        '
        Ecam_Table_Slave74.AcceptsReturn = True
        Ecam_Table_Slave74.AutoSize = False
        Ecam_Table_Slave74.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave74.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave74.Enabled = False
        Ecam_Table_Slave74.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave74.Location = New System.Drawing.Point(488, 584)
        Ecam_Table_Slave74.MaxLength = 0
        Ecam_Table_Slave74.Name = "Ecam_Table_Slave74"
        Ecam_Table_Slave74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave74.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave74.TabIndex = 389
        Ecam_Table_Slave74.Text = ""
        '
        'Ecam_Table_Master74
        '
        Ecam_Table_Master74.AcceptsReturn = True
        Ecam_Table_Master74.AutoSize = False
        Ecam_Table_Master74.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master74.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master74.Enabled = False
        Ecam_Table_Master74.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master74.Location = New System.Drawing.Point(440, 584)
        Ecam_Table_Master74.MaxLength = 0
        Ecam_Table_Master74.Name = "Ecam_Table_Master74"
        Ecam_Table_Master74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master74.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master74.TabIndex = 388
        Ecam_Table_Master74.Text = ""
        '
        'Ecam_Table_no73
        '
        Ecam_Table_no73.AcceptsReturn = True
        Ecam_Table_no73.AutoSize = False
        Ecam_Table_no73.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no73.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no73.Enabled = False
        Ecam_Table_no73.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no73.Location = New System.Drawing.Point(416, 560)
        Ecam_Table_no73.MaxLength = 0
        Ecam_Table_no73.Name = "Ecam_Table_no73"
        Ecam_Table_no73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no73.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no73.TabIndex = 387
        Ecam_Table_no73.Text = "73"
        '
        'Ecam_Table_Slave73
        '
        Ecam_Table_Slave73.AcceptsReturn = True
        Ecam_Table_Slave73.AutoSize = False
        Ecam_Table_Slave73.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave73.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave73.Enabled = False
        Ecam_Table_Slave73.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave73.Location = New System.Drawing.Point(488, 560)
        Ecam_Table_Slave73.MaxLength = 0
        Ecam_Table_Slave73.Name = "Ecam_Table_Slave73"
        Ecam_Table_Slave73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave73.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave73.TabIndex = 385
        Ecam_Table_Slave73.Text = ""
        '
        'Ecam_Table_Master73
        '
        Ecam_Table_Master73.AcceptsReturn = True
        Ecam_Table_Master73.AutoSize = False
        Ecam_Table_Master73.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master73.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master73.Enabled = False
        Ecam_Table_Master73.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master73.Location = New System.Drawing.Point(440, 560)
        Ecam_Table_Master73.MaxLength = 0
        Ecam_Table_Master73.Name = "Ecam_Table_Master73"
        Ecam_Table_Master73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master73.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master73.TabIndex = 383
        Ecam_Table_Master73.Text = ""
        '
        'Ecam_Table_no56
        '
        Ecam_Table_no56.AcceptsReturn = True
        Ecam_Table_no56.AutoSize = False
        Ecam_Table_no56.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no56.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no56.Enabled = False
        Ecam_Table_no56.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no56.Location = New System.Drawing.Point(280, 608)
        Ecam_Table_no56.MaxLength = 0
        Ecam_Table_no56.Name = "Ecam_Table_no56"
        Ecam_Table_no56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no56.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no56.TabIndex = 382
        Ecam_Table_no56.Text = "56"
        '
        'Ecam_Table_Slave56
        '
        Ecam_Table_Slave56.AcceptsReturn = True
        Ecam_Table_Slave56.AutoSize = False
        Ecam_Table_Slave56.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave56.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave56.Enabled = False
        Ecam_Table_Slave56.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave56.Location = New System.Drawing.Point(352, 608)
        Ecam_Table_Slave56.MaxLength = 0
        Ecam_Table_Slave56.Name = "Ecam_Table_Slave56"
        Ecam_Table_Slave56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave56.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave56.TabIndex = 381
        Ecam_Table_Slave56.Text = ""
        '
        'Ecam_Table_Master56
        '
        Ecam_Table_Master56.AcceptsReturn = True
        Ecam_Table_Master56.AutoSize = False
        Ecam_Table_Master56.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master56.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master56.Enabled = False
        Ecam_Table_Master56.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master56.Location = New System.Drawing.Point(304, 608)
        Ecam_Table_Master56.MaxLength = 0
        Ecam_Table_Master56.Name = "Ecam_Table_Master56"
        Ecam_Table_Master56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master56.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master56.TabIndex = 380
        Ecam_Table_Master56.Text = ""
        '
        'Ecam_Table_no55
        '
        Ecam_Table_no55.AcceptsReturn = True
        Ecam_Table_no55.AutoSize = False
        Ecam_Table_no55.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no55.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no55.Enabled = False
        Ecam_Table_no55.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no55.Location = New System.Drawing.Point(280, 584)
        Ecam_Table_no55.MaxLength = 0
        Ecam_Table_no55.Name = "Ecam_Table_no55"
        Ecam_Table_no55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no55.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no55.TabIndex = 379
        Ecam_Table_no55.Text = "55"
        '
        'Ecam_Table_Slave55
        '
        Ecam_Table_Slave55.AcceptsReturn = True
        Ecam_Table_Slave55.AutoSize = False
        Ecam_Table_Slave55.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave55.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave55.Enabled = False
        Ecam_Table_Slave55.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave55.Location = New System.Drawing.Point(352, 584)
        Ecam_Table_Slave55.MaxLength = 0
        Ecam_Table_Slave55.Name = "Ecam_Table_Slave55"
        Ecam_Table_Slave55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave55.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave55.TabIndex = 378
        Ecam_Table_Slave55.Text = ""
        '
        'Ecam_Table_Master55
        '
        Ecam_Table_Master55.AcceptsReturn = True
        Ecam_Table_Master55.AutoSize = False
        Ecam_Table_Master55.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master55.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master55.Enabled = False
        Ecam_Table_Master55.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master55.Location = New System.Drawing.Point(304, 584)
        Ecam_Table_Master55.MaxLength = 0
        Ecam_Table_Master55.Name = "Ecam_Table_Master55"
        Ecam_Table_Master55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master55.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master55.TabIndex = 377
        Ecam_Table_Master55.Text = ""
        '
        'Ecam_Table_no54
        '
        Ecam_Table_no54.AcceptsReturn = True
        Ecam_Table_no54.AutoSize = False
        Ecam_Table_no54.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no54.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no54.Enabled = False
        Ecam_Table_no54.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no54.Location = New System.Drawing.Point(280, 560)
        Ecam_Table_no54.MaxLength = 0
        Ecam_Table_no54.Name = "Ecam_Table_no54"
        Ecam_Table_no54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no54.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no54.TabIndex = 376
        Ecam_Table_no54.Text = "54"
        '
        'Ecam_Table_Slave54
        '
        Ecam_Table_Slave54.AcceptsReturn = True
        Ecam_Table_Slave54.AutoSize = False
        Ecam_Table_Slave54.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave54.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave54.Enabled = False
        Ecam_Table_Slave54.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave54.Location = New System.Drawing.Point(352, 560)
        Ecam_Table_Slave54.MaxLength = 0
        Ecam_Table_Slave54.Name = "Ecam_Table_Slave54"
        Ecam_Table_Slave54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave54.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave54.TabIndex = 375
        Ecam_Table_Slave54.Text = ""
        '
        'Ecam_Table_Master54
        '
        Ecam_Table_Master54.AcceptsReturn = True
        Ecam_Table_Master54.AutoSize = False
        Ecam_Table_Master54.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master54.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master54.Enabled = False
        Ecam_Table_Master54.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master54.Location = New System.Drawing.Point(304, 560)
        Ecam_Table_Master54.MaxLength = 0
        Ecam_Table_Master54.Name = "Ecam_Table_Master54"
        Ecam_Table_Master54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master54.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master54.TabIndex = 374
        Ecam_Table_Master54.Text = ""
        '
        'Ecam_Table_no53
        '
        Ecam_Table_no53.AcceptsReturn = True
        Ecam_Table_no53.AutoSize = False
        Ecam_Table_no53.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no53.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no53.Enabled = False
        Ecam_Table_no53.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no53.Location = New System.Drawing.Point(280, 536)
        Ecam_Table_no53.MaxLength = 0
        Ecam_Table_no53.Name = "Ecam_Table_no53"
        Ecam_Table_no53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no53.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no53.TabIndex = 373
        Ecam_Table_no53.Text = "53"
        '
        'Ecam_Table_Slave53
        '
        Ecam_Table_Slave53.AcceptsReturn = True
        Ecam_Table_Slave53.AutoSize = False
        Ecam_Table_Slave53.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave53.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave53.Enabled = False
        Ecam_Table_Slave53.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave53.Location = New System.Drawing.Point(352, 536)
        Ecam_Table_Slave53.MaxLength = 0
        Ecam_Table_Slave53.Name = "Ecam_Table_Slave53"
        Ecam_Table_Slave53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave53.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave53.TabIndex = 372
        Ecam_Table_Slave53.Text = ""
        '
        'Ecam_Table_Master53
        '
        Ecam_Table_Master53.AcceptsReturn = True
        Ecam_Table_Master53.AutoSize = False
        Ecam_Table_Master53.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master53.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master53.Enabled = False
        Ecam_Table_Master53.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master53.Location = New System.Drawing.Point(304, 536)
        Ecam_Table_Master53.MaxLength = 0
        Ecam_Table_Master53.Name = "Ecam_Table_Master53"
        Ecam_Table_Master53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master53.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master53.TabIndex = 371
        Ecam_Table_Master53.Text = ""
        '
        'Ecam_Table_no52
        '
        Ecam_Table_no52.AcceptsReturn = True
        Ecam_Table_no52.AutoSize = False
        Ecam_Table_no52.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no52.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no52.Enabled = False
        Ecam_Table_no52.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no52.Location = New System.Drawing.Point(280, 512)
        Ecam_Table_no52.MaxLength = 0
        Ecam_Table_no52.Name = "Ecam_Table_no52"
        Ecam_Table_no52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no52.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no52.TabIndex = 370
        Ecam_Table_no52.Text = "52"
        '
        'Ecam_Table_Slave52
        '
        Ecam_Table_Slave52.AcceptsReturn = True
        Ecam_Table_Slave52.AutoSize = False
        Ecam_Table_Slave52.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave52.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave52.Enabled = False
        Ecam_Table_Slave52.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave52.Location = New System.Drawing.Point(352, 512)
        Ecam_Table_Slave52.MaxLength = 0
        Ecam_Table_Slave52.Name = "Ecam_Table_Slave52"
        Ecam_Table_Slave52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave52.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave52.TabIndex = 369
        Ecam_Table_Slave52.Text = ""
        '
        'Ecam_Table_Master52
        '
        Ecam_Table_Master52.AcceptsReturn = True
        Ecam_Table_Master52.AutoSize = False
        Ecam_Table_Master52.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master52.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master52.Enabled = False
        Ecam_Table_Master52.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master52.Location = New System.Drawing.Point(304, 512)
        Ecam_Table_Master52.MaxLength = 0
        Ecam_Table_Master52.Name = "Ecam_Table_Master52"
        Ecam_Table_Master52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master52.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master52.TabIndex = 368
        Ecam_Table_Master52.Text = ""
        '
        'Ecam_Table_no51
        '
        Ecam_Table_no51.AcceptsReturn = True
        Ecam_Table_no51.AutoSize = False
        Ecam_Table_no51.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no51.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no51.Enabled = False
        Ecam_Table_no51.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no51.Location = New System.Drawing.Point(280, 488)
        Ecam_Table_no51.MaxLength = 0
        Ecam_Table_no51.Name = "Ecam_Table_no51"
        Ecam_Table_no51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no51.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no51.TabIndex = 367
        Ecam_Table_no51.Text = "51"
        '
        'Ecam_Table_Slave51
        '
        Ecam_Table_Slave51.AcceptsReturn = True
        Ecam_Table_Slave51.AutoSize = False
        Ecam_Table_Slave51.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave51.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave51.Enabled = False
        Ecam_Table_Slave51.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave51.Location = New System.Drawing.Point(352, 488)
        Ecam_Table_Slave51.MaxLength = 0
        Ecam_Table_Slave51.Name = "Ecam_Table_Slave51"
        Ecam_Table_Slave51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave51.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave51.TabIndex = 365
        Ecam_Table_Slave51.Text = ""
        '
        'Ecam_Table_Master51
        '
        Ecam_Table_Master51.AcceptsReturn = True
        Ecam_Table_Master51.AutoSize = False
        Ecam_Table_Master51.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master51.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master51.Enabled = False
        Ecam_Table_Master51.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master51.Location = New System.Drawing.Point(304, 488)
        Ecam_Table_Master51.MaxLength = 0
        Ecam_Table_Master51.Name = "Ecam_Table_Master51"
        Ecam_Table_Master51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master51.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master51.TabIndex = 363
        Ecam_Table_Master51.Text = ""
        '
        'Ecam_Table_no34
        '
        Ecam_Table_no34.AcceptsReturn = True
        Ecam_Table_no34.AutoSize = False
        Ecam_Table_no34.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no34.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no34.Enabled = False
        Ecam_Table_no34.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no34.Location = New System.Drawing.Point(144, 536)
        Ecam_Table_no34.MaxLength = 0
        Ecam_Table_no34.Name = "Ecam_Table_no34"
        Ecam_Table_no34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no34.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no34.TabIndex = 362
        Ecam_Table_no34.Text = "34"
        '
        'Ecam_Table_Slave34
        '
        Ecam_Table_Slave34.AcceptsReturn = True
        Ecam_Table_Slave34.AutoSize = False
        Ecam_Table_Slave34.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave34.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave34.Enabled = False
        Ecam_Table_Slave34.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave34.Location = New System.Drawing.Point(216, 536)
        Ecam_Table_Slave34.MaxLength = 0
        Ecam_Table_Slave34.Name = "Ecam_Table_Slave34"
        Ecam_Table_Slave34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave34.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave34.TabIndex = 361
        Ecam_Table_Slave34.Text = ""
        '
        'Ecam_Table_Master34
        '
        Ecam_Table_Master34.AcceptsReturn = True
        Ecam_Table_Master34.AutoSize = False
        Ecam_Table_Master34.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master34.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master34.Enabled = False
        Ecam_Table_Master34.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master34.Location = New System.Drawing.Point(168, 536)
        Ecam_Table_Master34.MaxLength = 0
        Ecam_Table_Master34.Name = "Ecam_Table_Master34"
        Ecam_Table_Master34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master34.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master34.TabIndex = 360
        Ecam_Table_Master34.Text = ""
        '
        'Ecam_Table_no33
        '
        Ecam_Table_no33.AcceptsReturn = True
        Ecam_Table_no33.AutoSize = False
        Ecam_Table_no33.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no33.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no33.Enabled = False
        Ecam_Table_no33.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no33.Location = New System.Drawing.Point(144, 512)
        Ecam_Table_no33.MaxLength = 0
        Ecam_Table_no33.Name = "Ecam_Table_no33"
        Ecam_Table_no33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no33.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no33.TabIndex = 359
        Ecam_Table_no33.Text = "33"
        '
        'Ecam_Table_Slave33
        '
        Ecam_Table_Slave33.AcceptsReturn = True
        Ecam_Table_Slave33.AutoSize = False
        Ecam_Table_Slave33.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave33.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave33.Enabled = False
        Ecam_Table_Slave33.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave33.Location = New System.Drawing.Point(216, 512)
        Ecam_Table_Slave33.MaxLength = 0
        Ecam_Table_Slave33.Name = "Ecam_Table_Slave33"
        Ecam_Table_Slave33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave33.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave33.TabIndex = 358
        Ecam_Table_Slave33.Text = ""
        '
        'Ecam_Table_Master33
        '
        Ecam_Table_Master33.AcceptsReturn = True
        Ecam_Table_Master33.AutoSize = False
        Ecam_Table_Master33.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master33.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master33.Enabled = False
        Ecam_Table_Master33.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master33.Location = New System.Drawing.Point(168, 512)
        Ecam_Table_Master33.MaxLength = 0
        Ecam_Table_Master33.Name = "Ecam_Table_Master33"
        Ecam_Table_Master33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master33.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master33.TabIndex = 357
        Ecam_Table_Master33.Text = ""
        '
        'Ecam_Table_no32
        '
        Ecam_Table_no32.AcceptsReturn = True
        Ecam_Table_no32.AutoSize = False
        Ecam_Table_no32.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no32.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no32.Enabled = False
        Ecam_Table_no32.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no32.Location = New System.Drawing.Point(144, 488)
        Ecam_Table_no32.MaxLength = 0
        Ecam_Table_no32.Name = "Ecam_Table_no32"
        Ecam_Table_no32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no32.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no32.TabIndex = 356
        Ecam_Table_no32.Text = "32"
        '
        'Ecam_Table_Slave32
        '
        Ecam_Table_Slave32.AcceptsReturn = True
        Ecam_Table_Slave32.AutoSize = False
        Ecam_Table_Slave32.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave32.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave32.Enabled = False
        Ecam_Table_Slave32.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave32.Location = New System.Drawing.Point(216, 488)
        Ecam_Table_Slave32.MaxLength = 0
        Ecam_Table_Slave32.Name = "Ecam_Table_Slave32"
        Ecam_Table_Slave32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave32.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave32.TabIndex = 355
        Ecam_Table_Slave32.Text = ""
        '
        'Ecam_Table_Master32
        '
        Ecam_Table_Master32.AcceptsReturn = True
        Ecam_Table_Master32.AutoSize = False
        Ecam_Table_Master32.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master32.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master32.Enabled = False
        Ecam_Table_Master32.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master32.Location = New System.Drawing.Point(168, 488)
        Ecam_Table_Master32.MaxLength = 0
        Ecam_Table_Master32.Name = "Ecam_Table_Master32"
        Ecam_Table_Master32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master32.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master32.TabIndex = 354
        Ecam_Table_Master32.Text = ""
        '
        'Ecam_Table_no31
        '
        Ecam_Table_no31.AcceptsReturn = True
        Ecam_Table_no31.AutoSize = False
        Ecam_Table_no31.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no31.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no31.Enabled = False
        Ecam_Table_no31.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no31.Location = New System.Drawing.Point(144, 464)
        Ecam_Table_no31.MaxLength = 0
        Ecam_Table_no31.Name = "Ecam_Table_no31"
        Ecam_Table_no31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no31.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no31.TabIndex = 353
        Ecam_Table_no31.Text = "31"
        '
        'Ecam_Table_Slave31
        '
        Ecam_Table_Slave31.AcceptsReturn = True
        Ecam_Table_Slave31.AutoSize = False
        Ecam_Table_Slave31.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave31.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave31.Enabled = False
        Ecam_Table_Slave31.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave31.Location = New System.Drawing.Point(216, 464)
        Ecam_Table_Slave31.MaxLength = 0
        Ecam_Table_Slave31.Name = "Ecam_Table_Slave31"
        Ecam_Table_Slave31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave31.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave31.TabIndex = 352
        Ecam_Table_Slave31.Text = ""
        '
        'Ecam_Table_Master31
        '
        Ecam_Table_Master31.AcceptsReturn = True
        Ecam_Table_Master31.AutoSize = False
        Ecam_Table_Master31.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master31.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master31.Enabled = False
        Ecam_Table_Master31.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master31.Location = New System.Drawing.Point(168, 464)
        Ecam_Table_Master31.MaxLength = 0
        Ecam_Table_Master31.Name = "Ecam_Table_Master31"
        Ecam_Table_Master31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master31.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master31.TabIndex = 351
        Ecam_Table_Master31.Text = ""
        '
        'Ecam_Table_no30
        '
        Ecam_Table_no30.AcceptsReturn = True
        Ecam_Table_no30.AutoSize = False
        Ecam_Table_no30.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no30.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no30.Enabled = False
        Ecam_Table_no30.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no30.Location = New System.Drawing.Point(144, 440)
        Ecam_Table_no30.MaxLength = 0
        Ecam_Table_no30.Name = "Ecam_Table_no30"
        Ecam_Table_no30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no30.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no30.TabIndex = 350
        Ecam_Table_no30.Text = "30"
        '
        'Ecam_Table_Slave30
        '
        Ecam_Table_Slave30.AcceptsReturn = True
        Ecam_Table_Slave30.AutoSize = False
        Ecam_Table_Slave30.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave30.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave30.Enabled = False
        Ecam_Table_Slave30.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave30.Location = New System.Drawing.Point(216, 440)
        Ecam_Table_Slave30.MaxLength = 0
        Ecam_Table_Slave30.Name = "Ecam_Table_Slave30"
        Ecam_Table_Slave30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave30.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave30.TabIndex = 349
        Ecam_Table_Slave30.Text = ""
        '
        'Ecam_Table_Master30
        '
        Ecam_Table_Master30.AcceptsReturn = True
        Ecam_Table_Master30.AutoSize = False
        Ecam_Table_Master30.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master30.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master30.Enabled = False
        Ecam_Table_Master30.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master30.Location = New System.Drawing.Point(168, 440)
        Ecam_Table_Master30.MaxLength = 0
        Ecam_Table_Master30.Name = "Ecam_Table_Master30"
        Ecam_Table_Master30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master30.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master30.TabIndex = 348
        Ecam_Table_Master30.Text = ""
        '
        'Ecam_Table_no29
        '
        Ecam_Table_no29.AcceptsReturn = True
        Ecam_Table_no29.AutoSize = False
        Ecam_Table_no29.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no29.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no29.Enabled = False
        Ecam_Table_no29.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no29.Location = New System.Drawing.Point(144, 416)
        Ecam_Table_no29.MaxLength = 0
        Ecam_Table_no29.Name = "Ecam_Table_no29"
        Ecam_Table_no29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no29.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no29.TabIndex = 347
        Ecam_Table_no29.Text = "29"
        '
        'Ecam_Table_Slave29
        '
        Ecam_Table_Slave29.AcceptsReturn = True
        Ecam_Table_Slave29.AutoSize = False
        Ecam_Table_Slave29.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave29.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave29.Enabled = False
        Ecam_Table_Slave29.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave29.Location = New System.Drawing.Point(216, 416)
        Ecam_Table_Slave29.MaxLength = 0
        Ecam_Table_Slave29.Name = "Ecam_Table_Slave29"
        Ecam_Table_Slave29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave29.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave29.TabIndex = 345
        Ecam_Table_Slave29.Text = ""
        '
        'Ecam_Table_Master29
        '
        Ecam_Table_Master29.AcceptsReturn = True
        Ecam_Table_Master29.AutoSize = False
        Ecam_Table_Master29.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master29.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master29.Enabled = False
        Ecam_Table_Master29.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master29.Location = New System.Drawing.Point(168, 416)
        Ecam_Table_Master29.MaxLength = 0
        Ecam_Table_Master29.Name = "Ecam_Table_Master29"
        Ecam_Table_Master29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master29.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master29.TabIndex = 343
        Ecam_Table_Master29.Text = ""
        '
        'Ecam_Table_no12
        '
        Ecam_Table_no12.AcceptsReturn = True
        Ecam_Table_no12.AutoSize = False
        Ecam_Table_no12.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no12.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no12.Enabled = False
        Ecam_Table_no12.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no12.Location = New System.Drawing.Point(8, 464)
        Ecam_Table_no12.MaxLength = 0
        Ecam_Table_no12.Name = "Ecam_Table_no12"
        Ecam_Table_no12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no12.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no12.TabIndex = 342
        Ecam_Table_no12.Text = "12"
        '
        'Ecam_Table_Slave12
        '
        Ecam_Table_Slave12.AcceptsReturn = True
        Ecam_Table_Slave12.AutoSize = False
        Ecam_Table_Slave12.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave12.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave12.Enabled = False
        Ecam_Table_Slave12.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave12.Location = New System.Drawing.Point(80, 464)
        Ecam_Table_Slave12.MaxLength = 0
        Ecam_Table_Slave12.Name = "Ecam_Table_Slave12"
        Ecam_Table_Slave12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave12.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave12.TabIndex = 341
        Ecam_Table_Slave12.Text = ""
        '
        'Ecam_Table_Master12
        '
        Ecam_Table_Master12.AcceptsReturn = True
        Ecam_Table_Master12.AutoSize = False
        Ecam_Table_Master12.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master12.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master12.Enabled = False
        Ecam_Table_Master12.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master12.Location = New System.Drawing.Point(32, 464)
        Ecam_Table_Master12.MaxLength = 0
        Ecam_Table_Master12.Name = "Ecam_Table_Master12"
        Ecam_Table_Master12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master12.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master12.TabIndex = 340
        Ecam_Table_Master12.Text = ""
        '
        'Ecam_Table_no11
        '
        Ecam_Table_no11.AcceptsReturn = True
        Ecam_Table_no11.AutoSize = False
        Ecam_Table_no11.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no11.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no11.Enabled = False
        Ecam_Table_no11.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no11.Location = New System.Drawing.Point(8, 440)
        Ecam_Table_no11.MaxLength = 0
        Ecam_Table_no11.Name = "Ecam_Table_no11"
        Ecam_Table_no11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no11.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no11.TabIndex = 339
        Ecam_Table_no11.Text = "11"
        '
        'Ecam_Table_Slave11
        '
        Ecam_Table_Slave11.AcceptsReturn = True
        Ecam_Table_Slave11.AutoSize = False
        Ecam_Table_Slave11.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave11.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave11.Enabled = False
        Ecam_Table_Slave11.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave11.Location = New System.Drawing.Point(80, 440)
        Ecam_Table_Slave11.MaxLength = 0
        Ecam_Table_Slave11.Name = "Ecam_Table_Slave11"
        Ecam_Table_Slave11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave11.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave11.TabIndex = 338
        Ecam_Table_Slave11.Text = ""
        '
        'Ecam_Table_Master11
        '
        Ecam_Table_Master11.AcceptsReturn = True
        Ecam_Table_Master11.AutoSize = False
        Ecam_Table_Master11.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master11.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master11.Enabled = False
        Ecam_Table_Master11.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master11.Location = New System.Drawing.Point(32, 440)
        Ecam_Table_Master11.MaxLength = 0
        Ecam_Table_Master11.Name = "Ecam_Table_Master11"
        Ecam_Table_Master11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master11.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master11.TabIndex = 337
        Ecam_Table_Master11.Text = ""
        '
        'Ecam_Table_no10
        '
        Ecam_Table_no10.AcceptsReturn = True
        Ecam_Table_no10.AutoSize = False
        Ecam_Table_no10.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no10.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no10.Enabled = False
        Ecam_Table_no10.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no10.Location = New System.Drawing.Point(8, 416)
        Ecam_Table_no10.MaxLength = 0
        Ecam_Table_no10.Name = "Ecam_Table_no10"
        Ecam_Table_no10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no10.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no10.TabIndex = 336
        Ecam_Table_no10.Text = "10"
        '
        'Ecam_Table_Slave10
        '
        Ecam_Table_Slave10.AcceptsReturn = True
        Ecam_Table_Slave10.AutoSize = False
        Ecam_Table_Slave10.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave10.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave10.Enabled = False
        Ecam_Table_Slave10.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave10.Location = New System.Drawing.Point(80, 416)
        Ecam_Table_Slave10.MaxLength = 0
        Ecam_Table_Slave10.Name = "Ecam_Table_Slave10"
        Ecam_Table_Slave10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave10.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave10.TabIndex = 335
        Ecam_Table_Slave10.Text = ""
        '
        'Ecam_Table_Master10
        '
        Ecam_Table_Master10.AcceptsReturn = True
        Ecam_Table_Master10.AutoSize = False
        Ecam_Table_Master10.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master10.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master10.Enabled = False
        Ecam_Table_Master10.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master10.Location = New System.Drawing.Point(32, 416)
        Ecam_Table_Master10.MaxLength = 0
        Ecam_Table_Master10.Name = "Ecam_Table_Master10"
        Ecam_Table_Master10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master10.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master10.TabIndex = 334
        Ecam_Table_Master10.Text = ""
        '
        'Ecam_Table_no9
        '
        Ecam_Table_no9.AcceptsReturn = True
        Ecam_Table_no9.AutoSize = False
        Ecam_Table_no9.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no9.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no9.Enabled = False
        Ecam_Table_no9.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no9.Location = New System.Drawing.Point(8, 392)
        Ecam_Table_no9.MaxLength = 0
        Ecam_Table_no9.Name = "Ecam_Table_no9"
        Ecam_Table_no9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no9.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no9.TabIndex = 333
        Ecam_Table_no9.Text = "9"
        '
        'Ecam_Table_Slave9
        '
        Ecam_Table_Slave9.AcceptsReturn = True
        Ecam_Table_Slave9.AutoSize = False
        Ecam_Table_Slave9.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave9.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave9.Enabled = False
        Ecam_Table_Slave9.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave9.Location = New System.Drawing.Point(80, 392)
        Ecam_Table_Slave9.MaxLength = 0
        Ecam_Table_Slave9.Name = "Ecam_Table_Slave9"
        Ecam_Table_Slave9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave9.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave9.TabIndex = 332
        Ecam_Table_Slave9.Text = ""
        '
        'Ecam_Table_Master9
        '
        Ecam_Table_Master9.AcceptsReturn = True
        Ecam_Table_Master9.AutoSize = False
        Ecam_Table_Master9.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master9.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master9.Enabled = False
        Ecam_Table_Master9.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master9.Location = New System.Drawing.Point(32, 392)
        Ecam_Table_Master9.MaxLength = 0
        Ecam_Table_Master9.Name = "Ecam_Table_Master9"
        Ecam_Table_Master9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master9.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master9.TabIndex = 331
        Ecam_Table_Master9.Text = ""
        '
        'Ecam_Table_no8
        '
        Ecam_Table_no8.AcceptsReturn = True
        Ecam_Table_no8.AutoSize = False
        Ecam_Table_no8.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no8.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no8.Enabled = False
        Ecam_Table_no8.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no8.Location = New System.Drawing.Point(8, 368)
        Ecam_Table_no8.MaxLength = 0
        Ecam_Table_no8.Name = "Ecam_Table_no8"
        Ecam_Table_no8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no8.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no8.TabIndex = 330
        Ecam_Table_no8.Text = "8"
        '
        'Ecam_Table_Slave8
        '
        Ecam_Table_Slave8.AcceptsReturn = True
        Ecam_Table_Slave8.AutoSize = False
        Ecam_Table_Slave8.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave8.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave8.Enabled = False
        Ecam_Table_Slave8.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave8.Location = New System.Drawing.Point(80, 368)
        Ecam_Table_Slave8.MaxLength = 0
        Ecam_Table_Slave8.Name = "Ecam_Table_Slave8"
        Ecam_Table_Slave8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave8.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave8.TabIndex = 329
        Ecam_Table_Slave8.Text = ""
        '
        'Ecam_Table_Master8
        '
        Ecam_Table_Master8.AcceptsReturn = True
        Ecam_Table_Master8.AutoSize = False
    End Sub
#End Region

End Class
