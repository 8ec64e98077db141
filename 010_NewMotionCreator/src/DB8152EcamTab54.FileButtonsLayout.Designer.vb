Partial Friend Class DB8152EcamTab54
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()

        Ecam_Table_Slave81.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave81.TabIndex = 486
        Ecam_Table_Slave81.Text = ""
        Ecam_Table_Master81.AcceptsReturn = True
        Ecam_Table_Master81.AutoSize = False
        Ecam_Table_Master81.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master81.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master81.Enabled = False
        Ecam_Table_Master81.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master81.Location = New System.Drawing.Point(576, 296)
        Ecam_Table_Master81.MaxLength = 0
        Ecam_Table_Master81.Name = "Ecam_Table_Master81"
        Ecam_Table_Master81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master81.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master81.TabIndex = 485
        Ecam_Table_Master81.Text = ""
        Ecam_Table_no80.AcceptsReturn = True
        Ecam_Table_no80.AutoSize = False
        Ecam_Table_no80.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no80.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no80.Enabled = False
        Ecam_Table_no80.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no80.Location = New System.Drawing.Point(552, 272)
        Ecam_Table_no80.MaxLength = 0
        Ecam_Table_no80.Name = "Ecam_Table_no80"
        Ecam_Table_no80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no80.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no80.TabIndex = 484
        Ecam_Table_no80.Text = "80"
        Ecam_Table_Slave80.AcceptsReturn = True
        Ecam_Table_Slave80.AutoSize = False
        Ecam_Table_Slave80.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave80.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave80.Enabled = False
        Ecam_Table_Slave80.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave80.Location = New System.Drawing.Point(624, 272)
        Ecam_Table_Slave80.MaxLength = 0
        Ecam_Table_Slave80.Name = "Ecam_Table_Slave80"
        Ecam_Table_Slave80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave80.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave80.TabIndex = 483
        Ecam_Table_Slave80.Text = ""
        Ecam_Table_Master80.AcceptsReturn = True
        Ecam_Table_Master80.AutoSize = False
        Ecam_Table_Master80.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master80.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master80.Enabled = False
        Ecam_Table_Master80.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master80.Location = New System.Drawing.Point(576, 272)
        Ecam_Table_Master80.MaxLength = 0
        Ecam_Table_Master80.Name = "Ecam_Table_Master80"
        Ecam_Table_Master80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master80.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master80.TabIndex = 482
        Ecam_Table_Master80.Text = ""
        Ecam_Table_no79.AcceptsReturn = True
        Ecam_Table_no79.AutoSize = False
        Ecam_Table_no79.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no79.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no79.Enabled = False
        Ecam_Table_no79.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no79.Location = New System.Drawing.Point(552, 248)
        Ecam_Table_no79.MaxLength = 0
        Ecam_Table_no79.Name = "Ecam_Table_no79"
        Ecam_Table_no79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no79.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no79.TabIndex = 481
        Ecam_Table_no79.Text = "79"
        Ecam_Table_Slave79.AcceptsReturn = True
        Ecam_Table_Slave79.AutoSize = False
        Ecam_Table_Slave79.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave79.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave79.Enabled = False
        Ecam_Table_Slave79.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave79.Location = New System.Drawing.Point(624, 248)
        Ecam_Table_Slave79.MaxLength = 0
        Ecam_Table_Slave79.Name = "Ecam_Table_Slave79"
        Ecam_Table_Slave79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave79.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave79.TabIndex = 480
        Ecam_Table_Slave79.Text = ""
        Ecam_Table_Master79.AcceptsReturn = True
        Ecam_Table_Master79.AutoSize = False
        Ecam_Table_Master79.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master79.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master79.Enabled = False
        Ecam_Table_Master79.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master79.Location = New System.Drawing.Point(576, 248)
        Ecam_Table_Master79.MaxLength = 0
        Ecam_Table_Master79.Name = "Ecam_Table_Master79"
        Ecam_Table_Master79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master79.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master79.TabIndex = 479
        Ecam_Table_Master79.Text = ""
        Ecam_Table_no60.AcceptsReturn = True
        Ecam_Table_no60.AutoSize = False
        Ecam_Table_no60.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no60.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no60.Enabled = False
        Ecam_Table_no60.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no60.Location = New System.Drawing.Point(416, 248)
        Ecam_Table_no60.MaxLength = 0
        Ecam_Table_no60.Name = "Ecam_Table_no60"
        Ecam_Table_no60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no60.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no60.TabIndex = 478
        Ecam_Table_no60.Text = "60"
        Ecam_Table_Slave60.AcceptsReturn = True
        Ecam_Table_Slave60.AutoSize = False
        Ecam_Table_Slave60.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave60.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave60.Enabled = False
        Ecam_Table_Slave60.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave60.Location = New System.Drawing.Point(488, 248)
        Ecam_Table_Slave60.MaxLength = 0
        Ecam_Table_Slave60.Name = "Ecam_Table_Slave60"
        Ecam_Table_Slave60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave60.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave60.TabIndex = 477
        Ecam_Table_Slave60.Text = ""
        Ecam_Table_Master60.AcceptsReturn = True
        Ecam_Table_Master60.AutoSize = False
        Ecam_Table_Master60.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master60.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master60.Enabled = False
        Ecam_Table_Master60.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master60.Location = New System.Drawing.Point(440, 248)
        Ecam_Table_Master60.MaxLength = 0
        Ecam_Table_Master60.Name = "Ecam_Table_Master60"
        Ecam_Table_Master60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master60.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master60.TabIndex = 476
        Ecam_Table_Master60.Text = ""
        Ecam_Table_no59.AcceptsReturn = True
        Ecam_Table_no59.AutoSize = False
        Ecam_Table_no59.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no59.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no59.Enabled = False
        Ecam_Table_no59.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no59.Location = New System.Drawing.Point(416, 224)
        Ecam_Table_no59.MaxLength = 0
        Ecam_Table_no59.Name = "Ecam_Table_no59"
        Ecam_Table_no59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no59.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no59.TabIndex = 475
        Ecam_Table_no59.Text = "59"
        Ecam_Table_Slave59.AcceptsReturn = True
        Ecam_Table_Slave59.AutoSize = False
        Ecam_Table_Slave59.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave59.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave59.Enabled = False
        Ecam_Table_Slave59.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave59.Location = New System.Drawing.Point(488, 224)
        Ecam_Table_Slave59.MaxLength = 0
        Ecam_Table_Slave59.Name = "Ecam_Table_Slave59"
        Ecam_Table_Slave59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave59.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave59.TabIndex = 474
        Ecam_Table_Slave59.Text = ""
        Ecam_Table_Master59.AcceptsReturn = True
        Ecam_Table_Master59.AutoSize = False
        Ecam_Table_Master59.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master59.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master59.Enabled = False
        Ecam_Table_Master59.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master59.Location = New System.Drawing.Point(440, 224)
        Ecam_Table_Master59.MaxLength = 0
        Ecam_Table_Master59.Name = "Ecam_Table_Master59"
        Ecam_Table_Master59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master59.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master59.TabIndex = 473
        Ecam_Table_Master59.Text = ""
        Ecam_Table_no58.AcceptsReturn = True
        Ecam_Table_no58.AutoSize = False
        Ecam_Table_no58.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no58.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no58.Enabled = False
        Ecam_Table_no58.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no58.Location = New System.Drawing.Point(416, 200)
        Ecam_Table_no58.MaxLength = 0
        Ecam_Table_no58.Name = "Ecam_Table_no58"
        Ecam_Table_no58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no58.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no58.TabIndex = 472
        Ecam_Table_no58.Text = "58"
        Ecam_Table_Slave58.AcceptsReturn = True
        Ecam_Table_Slave58.AutoSize = False
        Ecam_Table_Slave58.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave58.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave58.Enabled = False
        Ecam_Table_Slave58.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave58.Location = New System.Drawing.Point(488, 200)
        Ecam_Table_Slave58.MaxLength = 0
        Ecam_Table_Slave58.Name = "Ecam_Table_Slave58"
        Ecam_Table_Slave58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave58.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave58.TabIndex = 471
        Ecam_Table_Slave58.Text = ""
        Ecam_Table_Master58.AcceptsReturn = True
        Ecam_Table_Master58.AutoSize = False
        Ecam_Table_Master58.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master58.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master58.Enabled = False
        Ecam_Table_Master58.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master58.Location = New System.Drawing.Point(440, 200)
        Ecam_Table_Master58.MaxLength = 0
        Ecam_Table_Master58.Name = "Ecam_Table_Master58"
        Ecam_Table_Master58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master58.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master58.TabIndex = 470
        Ecam_Table_Master58.Text = ""
        Ecam_Table_no57.AcceptsReturn = True
        Ecam_Table_no57.AutoSize = False
        Ecam_Table_no57.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no57.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no57.Enabled = False
        Ecam_Table_no57.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no57.Location = New System.Drawing.Point(280, 632)
        Ecam_Table_no57.MaxLength = 0
        Ecam_Table_no57.Name = "Ecam_Table_no57"
        Ecam_Table_no57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no57.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no57.TabIndex = 469
        Ecam_Table_no57.Text = "57"
        Ecam_Table_Slave57.AcceptsReturn = True
        Ecam_Table_Slave57.AutoSize = False
        Ecam_Table_Slave57.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave57.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave57.Enabled = False
        Ecam_Table_Slave57.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave57.Location = New System.Drawing.Point(352, 632)
        Ecam_Table_Slave57.MaxLength = 0
        Ecam_Table_Slave57.Name = "Ecam_Table_Slave57"
        Ecam_Table_Slave57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave57.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave57.TabIndex = 468
        Ecam_Table_Slave57.Text = ""
        Ecam_Table_Master57.AcceptsReturn = True
        Ecam_Table_Master57.AutoSize = False
        Ecam_Table_Master57.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master57.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master57.Enabled = False
        Ecam_Table_Master57.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master57.Location = New System.Drawing.Point(304, 632)
        Ecam_Table_Master57.MaxLength = 0
        Ecam_Table_Master57.Name = "Ecam_Table_Master57"
        Ecam_Table_Master57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master57.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master57.TabIndex = 467
        Ecam_Table_Master57.Text = ""
        Ecam_Table_no38.AcceptsReturn = True
        Ecam_Table_no38.AutoSize = False
        Ecam_Table_no38.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no38.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no38.Enabled = False
        Ecam_Table_no38.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no38.Location = New System.Drawing.Point(144, 632)
        Ecam_Table_no38.MaxLength = 0
        Ecam_Table_no38.Name = "Ecam_Table_no38"
        Ecam_Table_no38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no38.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no38.TabIndex = 466
        Ecam_Table_no38.Text = "38"
        Ecam_Table_Slave38.AcceptsReturn = True
        Ecam_Table_Slave38.AutoSize = False
        Ecam_Table_Slave38.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave38.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave38.Enabled = False
        Ecam_Table_Slave38.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave38.Location = New System.Drawing.Point(216, 632)
        Ecam_Table_Slave38.MaxLength = 0
        Ecam_Table_Slave38.Name = "Ecam_Table_Slave38"
        Ecam_Table_Slave38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave38.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave38.TabIndex = 465
        Ecam_Table_Slave38.Text = ""
        Ecam_Table_Master38.AcceptsReturn = True
        Ecam_Table_Master38.AutoSize = False
        Ecam_Table_Master38.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master38.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master38.Enabled = False
        Ecam_Table_Master38.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master38.Location = New System.Drawing.Point(168, 632)
        Ecam_Table_Master38.MaxLength = 0
        Ecam_Table_Master38.Name = "Ecam_Table_Master38"
        Ecam_Table_Master38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master38.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master38.TabIndex = 464
        Ecam_Table_Master38.Text = ""
        Ecam_Table_no37.AcceptsReturn = True
        Ecam_Table_no37.AutoSize = False
        Ecam_Table_no37.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no37.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no37.Enabled = False
        Ecam_Table_no37.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no37.Location = New System.Drawing.Point(144, 608)
        Ecam_Table_no37.MaxLength = 0
        Ecam_Table_no37.Name = "Ecam_Table_no37"
        Ecam_Table_no37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no37.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no37.TabIndex = 463
        Ecam_Table_no37.Text = "37"
        Ecam_Table_Slave37.AcceptsReturn = True
        Ecam_Table_Slave37.AutoSize = False
        Ecam_Table_Slave37.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave37.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave37.Enabled = False
        Ecam_Table_Slave37.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave37.Location = New System.Drawing.Point(216, 608)
        Ecam_Table_Slave37.MaxLength = 0
        Ecam_Table_Slave37.Name = "Ecam_Table_Slave37"
        Ecam_Table_Slave37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave37.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave37.TabIndex = 462
        Ecam_Table_Slave37.Text = ""
        Ecam_Table_Master37.AcceptsReturn = True
        Ecam_Table_Master37.AutoSize = False
        Ecam_Table_Master37.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master37.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master37.Enabled = False
        Ecam_Table_Master37.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master37.Location = New System.Drawing.Point(168, 608)
        Ecam_Table_Master37.MaxLength = 0
        Ecam_Table_Master37.Name = "Ecam_Table_Master37"
        Ecam_Table_Master37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master37.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master37.TabIndex = 461
        Ecam_Table_Master37.Text = ""
        Ecam_Table_no36.AcceptsReturn = True
        Ecam_Table_no36.AutoSize = False
        Ecam_Table_no36.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no36.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no36.Enabled = False
        Ecam_Table_no36.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no36.Location = New System.Drawing.Point(144, 584)
        Ecam_Table_no36.MaxLength = 0
        Ecam_Table_no36.Name = "Ecam_Table_no36"
        Ecam_Table_no36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no36.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no36.TabIndex = 460
        Ecam_Table_no36.Text = "36"
        Ecam_Table_Slave36.AcceptsReturn = True
        Ecam_Table_Slave36.AutoSize = False
        Ecam_Table_Slave36.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave36.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave36.Enabled = False
        Ecam_Table_Slave36.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave36.Location = New System.Drawing.Point(216, 584)
        Ecam_Table_Slave36.MaxLength = 0
        Ecam_Table_Slave36.Name = "Ecam_Table_Slave36"
        Ecam_Table_Slave36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave36.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave36.TabIndex = 459
        Ecam_Table_Slave36.Text = ""
        Ecam_Table_Master36.AcceptsReturn = True
        Ecam_Table_Master36.AutoSize = False
        Ecam_Table_Master36.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master36.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master36.Enabled = False
        Ecam_Table_Master36.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master36.Location = New System.Drawing.Point(168, 584)
        Ecam_Table_Master36.MaxLength = 0
        Ecam_Table_Master36.Name = "Ecam_Table_Master36"
        Ecam_Table_Master36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master36.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master36.TabIndex = 458
        Ecam_Table_Master36.Text = ""
        Ecam_Table_no35.AcceptsReturn = True
        Ecam_Table_no35.AutoSize = False
        Ecam_Table_no35.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no35.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no35.Enabled = False
        Ecam_Table_no35.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no35.Location = New System.Drawing.Point(144, 560)
        Ecam_Table_no35.MaxLength = 0
        Ecam_Table_no35.Name = "Ecam_Table_no35"
        Ecam_Table_no35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no35.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no35.TabIndex = 457
        Ecam_Table_no35.Text = "35"
        Ecam_Table_Slave35.AcceptsReturn = True
        Ecam_Table_Slave35.AutoSize = False
        Ecam_Table_Slave35.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave35.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave35.Enabled = False
        Ecam_Table_Slave35.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave35.Location = New System.Drawing.Point(216, 560)
        Ecam_Table_Slave35.MaxLength = 0
        Ecam_Table_Slave35.Name = "Ecam_Table_Slave35"
        Ecam_Table_Slave35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave35.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave35.TabIndex = 456
        Ecam_Table_Slave35.Text = ""
        Ecam_Table_Master35.AcceptsReturn = True
        Ecam_Table_Master35.AutoSize = False
        Ecam_Table_Master35.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master35.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master35.Enabled = False
        Ecam_Table_Master35.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master35.Location = New System.Drawing.Point(168, 560)
        Ecam_Table_Master35.MaxLength = 0
        Ecam_Table_Master35.Name = "Ecam_Table_Master35"
        Ecam_Table_Master35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master35.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master35.TabIndex = 455
        Ecam_Table_Master35.Text = ""
        Ecam_Table_no16.AcceptsReturn = True
        Ecam_Table_no16.AutoSize = False
        Ecam_Table_no16.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no16.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no16.Enabled = False
        Ecam_Table_no16.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no16.Location = New System.Drawing.Point(9, 560)
        Ecam_Table_no16.MaxLength = 0
        Ecam_Table_no16.Name = "Ecam_Table_no16"
        Ecam_Table_no16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no16.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no16.TabIndex = 454
        Ecam_Table_no16.Text = "16"
        Ecam_Table_Slave16.AcceptsReturn = True
        Ecam_Table_Slave16.AutoSize = False
        Ecam_Table_Slave16.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave16.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave16.Enabled = False
        Ecam_Table_Slave16.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave16.Location = New System.Drawing.Point(80, 560)
        Ecam_Table_Slave16.MaxLength = 0
        Ecam_Table_Slave16.Name = "Ecam_Table_Slave16"
        Ecam_Table_Slave16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave16.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave16.TabIndex = 453
        Ecam_Table_Slave16.Text = ""
        Ecam_Table_Master16.AcceptsReturn = True
        Ecam_Table_Master16.AutoSize = False
        Ecam_Table_Master16.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master16.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master16.Enabled = False
        Ecam_Table_Master16.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master16.Location = New System.Drawing.Point(32, 560)
        Ecam_Table_Master16.MaxLength = 0
        Ecam_Table_Master16.Name = "Ecam_Table_Master16"
        Ecam_Table_Master16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master16.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master16.TabIndex = 452
        Ecam_Table_Master16.Text = ""
        Ecam_Table_no15.AcceptsReturn = True
        Ecam_Table_no15.AutoSize = False
        Ecam_Table_no15.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no15.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no15.Enabled = False
        Ecam_Table_no15.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no15.Location = New System.Drawing.Point(9, 536)
        Ecam_Table_no15.MaxLength = 0
        Ecam_Table_no15.Name = "Ecam_Table_no15"
        Ecam_Table_no15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no15.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no15.TabIndex = 451
        Ecam_Table_no15.Text = "15"
        Ecam_Table_Slave15.AcceptsReturn = True
        Ecam_Table_Slave15.AutoSize = False
        Ecam_Table_Slave15.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave15.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave15.Enabled = False
        Ecam_Table_Slave15.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave15.Location = New System.Drawing.Point(80, 536)
        Ecam_Table_Slave15.MaxLength = 0
        Ecam_Table_Slave15.Name = "Ecam_Table_Slave15"
        Ecam_Table_Slave15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave15.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave15.TabIndex = 450
        Ecam_Table_Slave15.Text = ""
        Ecam_Table_Master15.AcceptsReturn = True
        Ecam_Table_Master15.AutoSize = False
        Ecam_Table_Master15.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master15.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master15.Enabled = False
        Ecam_Table_Master15.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master15.Location = New System.Drawing.Point(32, 536)
        Ecam_Table_Master15.MaxLength = 0
        Ecam_Table_Master15.Name = "Ecam_Table_Master15"
        Ecam_Table_Master15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master15.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master15.TabIndex = 449
        Ecam_Table_Master15.Text = ""
        Ecam_Table_no14.AcceptsReturn = True
        Ecam_Table_no14.AutoSize = False
        Ecam_Table_no14.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no14.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no14.Enabled = False
        Ecam_Table_no14.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no14.Location = New System.Drawing.Point(9, 512)
        Ecam_Table_no14.MaxLength = 0
        Ecam_Table_no14.Name = "Ecam_Table_no14"
        Ecam_Table_no14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no14.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no14.TabIndex = 448
        Ecam_Table_no14.Text = "14"
        Ecam_Table_Slave14.AcceptsReturn = True
        Ecam_Table_Slave14.AutoSize = False
        Ecam_Table_Slave14.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave14.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave14.Enabled = False
        Ecam_Table_Slave14.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave14.Location = New System.Drawing.Point(80, 512)
        Ecam_Table_Slave14.MaxLength = 0
        Ecam_Table_Slave14.Name = "Ecam_Table_Slave14"
        Ecam_Table_Slave14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave14.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave14.TabIndex = 447
        Ecam_Table_Slave14.Text = ""
        Ecam_Table_Master14.AcceptsReturn = True
        Ecam_Table_Master14.AutoSize = False
        Ecam_Table_Master14.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master14.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master14.Enabled = False
        Ecam_Table_Master14.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master14.Location = New System.Drawing.Point(32, 512)
        Ecam_Table_Master14.MaxLength = 0
        Ecam_Table_Master14.Name = "Ecam_Table_Master14"
        Ecam_Table_Master14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master14.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master14.TabIndex = 446
        Ecam_Table_Master14.Text = ""
        Ecam_Table_no13.AcceptsReturn = True
        Ecam_Table_no13.AutoSize = False
        Ecam_Table_no13.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_no13.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_no13.Enabled = False
        Ecam_Table_no13.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_no13.Location = New System.Drawing.Point(9, 488)
        Ecam_Table_no13.MaxLength = 0
        Ecam_Table_no13.Name = "Ecam_Table_no13"
        Ecam_Table_no13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_no13.Size = New System.Drawing.Size(24, 22)
        Ecam_Table_no13.TabIndex = 445
        Ecam_Table_no13.Text = "13"
        Ecam_Table_Slave13.AcceptsReturn = True
        Ecam_Table_Slave13.AutoSize = False
        Ecam_Table_Slave13.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Slave13.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Slave13.Enabled = False
        Ecam_Table_Slave13.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Slave13.Location = New System.Drawing.Point(80, 488)
        Ecam_Table_Slave13.MaxLength = 0
        Ecam_Table_Slave13.Name = "Ecam_Table_Slave13"
        Ecam_Table_Slave13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Slave13.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Slave13.TabIndex = 444
        Ecam_Table_Slave13.Text = ""
        Ecam_Table_Master13.AcceptsReturn = True
        Ecam_Table_Master13.AutoSize = False
        Ecam_Table_Master13.BackColor = System.Drawing.SystemColors.Window
        Ecam_Table_Master13.Cursor = System.Windows.Forms.Cursors.IBeam
        Ecam_Table_Master13.Enabled = False
        Ecam_Table_Master13.ForeColor = System.Drawing.SystemColors.WindowText
        Ecam_Table_Master13.Location = New System.Drawing.Point(32, 488)
        Ecam_Table_Master13.MaxLength = 0
        Ecam_Table_Master13.Name = "Ecam_Table_Master13"
        Ecam_Table_Master13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Ecam_Table_Master13.Size = New System.Drawing.Size(48, 22)
        Ecam_Table_Master13.TabIndex = 443
        Ecam_Table_Master13.Text = ""
        Label16.BackColor = System.Drawing.SystemColors.Control
        Label16.Cursor = System.Windows.Forms.Cursors.Default
        Label16.Enabled = False
        Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Label16.Location = New System.Drawing.Point(904, 184)
        Label16.Name = "Label16"
        Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label16.Size = New System.Drawing.Size(32, 16)
        Label16.TabIndex = 612
        Label16.Text = "Slave"
        Label17.BackColor = System.Drawing.SystemColors.Control
        Label17.Cursor = System.Windows.Forms.Cursors.Default
        Label17.Enabled = False
        Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Label17.Location = New System.Drawing.Point(856, 184)
        Label17.Name = "Label17"
        Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label17.Size = New System.Drawing.Size(40, 16)
        Label17.TabIndex = 611
        Label17.Text = "Master"
        Btn_Set.BackColor = System.Drawing.SystemColors.Control
        Btn_Set.Cursor = System.Windows.Forms.Cursors.Default
        Btn_Set.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Btn_Set.ForeColor = System.Drawing.SystemColors.ControlText
        Btn_Set.Location = New System.Drawing.Point(824, 568)
        Btn_Set.Name = "Btn_Set"
        Btn_Set.RightToLeft = System.Windows.Forms.RightToLeft.No
        Btn_Set.Size = New System.Drawing.Size(115, 39)
        Btn_Set.TabIndex = 614
        Btn_Set.Text = "Set"
        Btn_Default.BackColor = System.Drawing.SystemColors.Control
        Btn_Default.Cursor = System.Windows.Forms.Cursors.Default
        Btn_Default.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Btn_Default.ForeColor = System.Drawing.SystemColors.ControlText
        Btn_Default.Location = New System.Drawing.Point(824, 88)
        Btn_Default.Name = "Btn_Default"
        Btn_Default.RightToLeft = System.Windows.Forms.RightToLeft.No
        Btn_Default.Size = New System.Drawing.Size(115, 39)
        Btn_Default.TabIndex = 613
        Btn_Default.Text = "Default"
        Btn_Load_files.BackColor = System.Drawing.SystemColors.Control
        Btn_Load_files.Cursor = System.Windows.Forms.Cursors.Default
        Btn_Load_files.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Btn_Load_files.ForeColor = System.Drawing.SystemColors.ControlText
        Btn_Load_files.Location = New System.Drawing.Point(696, 136)
        Btn_Load_files.Name = "Btn_Load_files"
        Btn_Load_files.RightToLeft = System.Windows.Forms.RightToLeft.No
        Btn_Load_files.Size = New System.Drawing.Size(115, 39)
        Btn_Load_files.TabIndex = 615
        Btn_Load_files.Text = "Load files"
        Btn_Save_files.BackColor = System.Drawing.SystemColors.Control
        Btn_Save_files.Cursor = System.Windows.Forms.Cursors.Default
        Btn_Save_files.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Btn_Save_files.ForeColor = System.Drawing.SystemColors.ControlText
        Btn_Save_files.Location = New System.Drawing.Point(824, 136)
        Btn_Save_files.Name = "Btn_Save_files"
        Btn_Save_files.RightToLeft = System.Windows.Forms.RightToLeft.No
        Btn_Save_files.Size = New System.Drawing.Size(115, 39)
        Btn_Save_files.TabIndex = 616
        Btn_Save_files.Text = "Save files"
        txtFileName.AcceptsReturn = True
        txtFileName.AutoSize = False
        txtFileName.BackColor = System.Drawing.SystemColors.Window
        txtFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        txtFileName.ForeColor = System.Drawing.SystemColors.WindowText
        txtFileName.Location = New System.Drawing.Point(696, 104)
        txtFileName.MaxLength = 0
        txtFileName.Name = "txtFileName"
        txtFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtFileName.Size = New System.Drawing.Size(112, 22)
        txtFileName.TabIndex = 617
        txtFileName.Text = "C:\Ecamtab.txt"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(954, 668)
        Me.Controls.Add(txtFileName)
        Me.Controls.Add(Btn_Save_files)
        Me.Controls.Add(Btn_Load_files)
        Me.Controls.Add(Btn_Set)
        Me.Controls.Add(Btn_Default)
        Me.Controls.Add(Label16)
        Me.Controls.Add(Label17)
        Me.Controls.Add(Ecam_Table_no128)
        Me.Controls.Add(Ecam_Table_Slave128)
        Me.Controls.Add(Ecam_Table_Master128)
        Me.Controls.Add(Ecam_Table_no127)
        Me.Controls.Add(Ecam_Table_Slave127)
        Me.Controls.Add(Ecam_Table_Master127)
        Me.Controls.Add(Ecam_Table_no110)
        Me.Controls.Add(Ecam_Table_Slave110)
        Me.Controls.Add(Ecam_Table_Master110)
        Me.Controls.Add(Ecam_Table_no109)
        Me.Controls.Add(Ecam_Table_Slave109)
        Me.Controls.Add(Ecam_Table_Master109)
        Me.Controls.Add(Ecam_Table_no108)
        Me.Controls.Add(Ecam_Table_Slave108)
        Me.Controls.Add(Ecam_Table_Master108)
        Me.Controls.Add(Ecam_Table_no107)
        Me.Controls.Add(Ecam_Table_Slave107)
        Me.Controls.Add(Ecam_Table_Master107)
        Me.Controls.Add(Ecam_Table_no106)
        Me.Controls.Add(Ecam_Table_Slave106)
        Me.Controls.Add(Ecam_Table_Master106)
        Me.Controls.Add(Ecam_Table_no105)
        Me.Controls.Add(Ecam_Table_Slave105)
        Me.Controls.Add(Ecam_Table_Master105)
        Me.Controls.Add(Ecam_Table_no88)
        Me.Controls.Add(Ecam_Table_Slave88)
        Me.Controls.Add(Ecam_Table_Master88)
        Me.Controls.Add(Ecam_Table_no87)
        Me.Controls.Add(Ecam_Table_Slave87)
        Me.Controls.Add(Ecam_Table_Master87)
        Me.Controls.Add(Ecam_Table_no86)
        Me.Controls.Add(Ecam_Table_Slave86)
        Me.Controls.Add(Ecam_Table_Master86)
        Me.Controls.Add(Ecam_Table_no85)
        Me.Controls.Add(Ecam_Table_Slave85)
        Me.Controls.Add(Ecam_Table_Master85)
        Me.Controls.Add(Ecam_Table_no84)
        Me.Controls.Add(Ecam_Table_Slave84)
        Me.Controls.Add(Ecam_Table_Master84)
        Me.Controls.Add(Ecam_Table_no83)
        Me.Controls.Add(Ecam_Table_Slave83)
        Me.Controls.Add(Ecam_Table_Master83)
        Me.Controls.Add(Ecam_Table_no66)
        Me.Controls.Add(Ecam_Table_Slave66)
        Me.Controls.Add(Ecam_Table_Master66)
        Me.Controls.Add(Ecam_Table_no65)
        Me.Controls.Add(Ecam_Table_Slave65)
        Me.Controls.Add(Ecam_Table_Master65)
        Me.Controls.Add(Ecam_Table_no64)
        Me.Controls.Add(Ecam_Table_Slave64)
        Me.Controls.Add(Ecam_Table_Master64)
        Me.Controls.Add(Ecam_Table_no63)
        Me.Controls.Add(Ecam_Table_Slave63)
        Me.Controls.Add(Ecam_Table_Master63)
        Me.Controls.Add(Ecam_Table_no62)
        Me.Controls.Add(Ecam_Table_Slave62)
        Me.Controls.Add(Ecam_Table_Master62)
        Me.Controls.Add(Ecam_Table_no61)
        Me.Controls.Add(Ecam_Table_Slave61)
        Me.Controls.Add(Ecam_Table_Master61)
        Me.Controls.Add(Ecam_Table_no44)
        Me.Controls.Add(Ecam_Table_Slave44)
        Me.Controls.Add(Ecam_Table_Master44)
        Me.Controls.Add(Ecam_Table_no43)
        Me.Controls.Add(Ecam_Table_Slave43)
        Me.Controls.Add(Ecam_Table_Master43)
        Me.Controls.Add(Ecam_Table_no42)
        Me.Controls.Add(Ecam_Table_Slave42)
        Me.Controls.Add(Ecam_Table_Master42)
        Me.Controls.Add(Ecam_Table_no41)
        Me.Controls.Add(Ecam_Table_Slave41)
        Me.Controls.Add(Ecam_Table_Master41)
        Me.Controls.Add(Ecam_Table_no40)
        Me.Controls.Add(Ecam_Table_Slave40)
        Me.Controls.Add(Ecam_Table_Master40)
        Me.Controls.Add(Ecam_Table_no39)
        Me.Controls.Add(Ecam_Table_Slave39)
        Me.Controls.Add(Ecam_Table_Master39)
        Me.Controls.Add(Ecam_Table_no22)
        Me.Controls.Add(Ecam_Table_Slave22)
        Me.Controls.Add(Ecam_Table_Master22)
        Me.Controls.Add(Ecam_Table_no21)
        Me.Controls.Add(Ecam_Table_Slave21)
        Me.Controls.Add(Ecam_Table_Master21)
        Me.Controls.Add(Ecam_Table_no20)
        Me.Controls.Add(Ecam_Table_Slave20)
        Me.Controls.Add(Ecam_Table_Master20)
        Me.Controls.Add(Ecam_Table_no19)
        Me.Controls.Add(Ecam_Table_Slave19)
        Me.Controls.Add(Ecam_Table_Master19)
        Me.Controls.Add(Ecam_Table_no18)
        Me.Controls.Add(Ecam_Table_Slave18)
        Me.Controls.Add(Ecam_Table_Master18)
        Me.Controls.Add(Ecam_Table_no17)
        Me.Controls.Add(Ecam_Table_Slave17)
        Me.Controls.Add(Ecam_Table_Master17)
        Me.Controls.Add(Ecam_Table_no126)
        Me.Controls.Add(Ecam_Table_Slave126)
        Me.Controls.Add(Ecam_Table_Master126)
        Me.Controls.Add(Ecam_Table_no125)
        Me.Controls.Add(Ecam_Table_Slave125)
        Me.Controls.Add(Ecam_Table_Master125)
        Me.Controls.Add(Ecam_Table_no124)
        Me.Controls.Add(Ecam_Table_Slave124)
        Me.Controls.Add(Ecam_Table_Master124)
        Me.Controls.Add(Ecam_Table_no123)
        Me.Controls.Add(Ecam_Table_Slave123)
        Me.Controls.Add(Ecam_Table_Master123)
        Me.Controls.Add(Ecam_Table_no104)
        Me.Controls.Add(Ecam_Table_Slave104)
        Me.Controls.Add(Ecam_Table_Master104)
        Me.Controls.Add(Ecam_Table_no103)
        Me.Controls.Add(Ecam_Table_Slave103)
        Me.Controls.Add(Ecam_Table_Master103)
        Me.Controls.Add(Ecam_Table_no102)
        Me.Controls.Add(Ecam_Table_Slave102)
        Me.Controls.Add(Ecam_Table_Master102)
        Me.Controls.Add(Ecam_Table_no101)
        Me.Controls.Add(Ecam_Table_Slave101)
        Me.Controls.Add(Ecam_Table_Master101)
        Me.Controls.Add(Ecam_Table_no82)
        Me.Controls.Add(Ecam_Table_Slave82)
        Me.Controls.Add(Ecam_Table_Master82)
        Me.Controls.Add(Ecam_Table_no81)
        Me.Controls.Add(Ecam_Table_Slave81)
        Me.Controls.Add(Ecam_Table_Master81)
        Me.Controls.Add(Ecam_Table_no80)
        Me.Controls.Add(Ecam_Table_Slave80)
        Me.Controls.Add(Ecam_Table_Master80)
        Me.Controls.Add(Ecam_Table_no79)
        Me.Controls.Add(Ecam_Table_Slave79)
        Me.Controls.Add(Ecam_Table_Master79)
        Me.Controls.Add(Ecam_Table_no60)
        Me.Controls.Add(Ecam_Table_Slave60)
        Me.Controls.Add(Ecam_Table_Master60)
        Me.Controls.Add(Ecam_Table_no59)
        Me.Controls.Add(Ecam_Table_Slave59)
        Me.Controls.Add(Ecam_Table_Master59)
        Me.Controls.Add(Ecam_Table_no58)
        Me.Controls.Add(Ecam_Table_Slave58)
        Me.Controls.Add(Ecam_Table_Master58)
        Me.Controls.Add(Ecam_Table_no57)
        Me.Controls.Add(Ecam_Table_Slave57)
        Me.Controls.Add(Ecam_Table_Master57)
        Me.Controls.Add(Ecam_Table_no38)
        Me.Controls.Add(Ecam_Table_Slave38)
        Me.Controls.Add(Ecam_Table_Master38)
        Me.Controls.Add(Ecam_Table_no37)
        Me.Controls.Add(Ecam_Table_Slave37)
        Me.Controls.Add(Ecam_Table_Master37)
        Me.Controls.Add(Ecam_Table_no36)
        Me.Controls.Add(Ecam_Table_Slave36)
        Me.Controls.Add(Ecam_Table_Master36)
        Me.Controls.Add(Ecam_Table_no35)
        Me.Controls.Add(Ecam_Table_Slave35)
        Me.Controls.Add(Ecam_Table_Master35)
        Me.Controls.Add(Ecam_Table_no16)
        Me.Controls.Add(Ecam_Table_Slave16)
        Me.Controls.Add(Ecam_Table_Master16)
        Me.Controls.Add(Ecam_Table_no15)
        Me.Controls.Add(Ecam_Table_Slave15)
        Me.Controls.Add(Ecam_Table_Master15)
        Me.Controls.Add(Ecam_Table_no14)
        Me.Controls.Add(Ecam_Table_Slave14)
        Me.Controls.Add(Ecam_Table_Master14)
        Me.Controls.Add(Ecam_Table_no13)
        Me.Controls.Add(Ecam_Table_Slave13)
        Me.Controls.Add(Ecam_Table_Master13)
        Me.Controls.Add(Ecam_Table_no122)
        Me.Controls.Add(Ecam_Table_Slave122)
    End Sub
#End Region
End Class
