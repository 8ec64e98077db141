Partial Friend Class fouraxisoperate54
	Inherits System.Windows.Forms.Form
#Region "Windows Form 設計工具產生的程式碼 "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fouraxisoperate54))
		Label35.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(8, 16)
		Label35.Name = "Label35"
		Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(112, 19)
		Label35.TabIndex = 24
		Label35.Text = "Start Velocity(pps)"
		Frame3.BackColor = System.Drawing.SystemColors.Control
		Frame3.Controls.Add(DChart1)
		Frame3.Controls.Add(Label111)
		Frame3.Controls.Add(Label112)
		Frame3.Controls.Add(Label109)
		Frame3.Controls.Add(Label110)
		Frame3.Controls.Add(Frame5)
		Frame3.Controls.Add(Frame4)
		Frame3.Controls.Add(Frame9)
		Frame3.Controls.Add(Line2)
		Frame3.Controls.Add(Line1)
		Frame3.Controls.Add(Label21)
		Frame3.Controls.Add(Label20)
		Frame3.Controls.Add(Label7)
		Frame3.Controls.Add(Label6)
		Frame3.Controls.Add(Frame2)
		Frame3.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame3.Location = New System.Drawing.Point(5, 401)
		Frame3.Name = "Frame3"
		Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(632, 224)
		Frame3.TabIndex = 117
		Frame3.TabStop = False
		Frame3.Text = "Operate"
		DChart1.ContainingControl = Me
		Me.DChart1.Enabled = True
		Me.DChart1.Location = New System.Drawing.Point(8, 32)
		Me.DChart1.Name = "DChart1"
		Me.DChart1.OcxState = CType(resources.GetObject("DChart1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DChart1.Size = New System.Drawing.Size(352, 184)
		Me.DChart1.TabIndex = 90
		Label111.BackColor = System.Drawing.Color.DarkOrange
		Me.Label111.Location = New System.Drawing.Point(336, 20)
		Label111.Name = "Label111"
		Me.Label111.Size = New System.Drawing.Size(16, 8)
		Label111.TabIndex = 96
		Label112.BackColor = System.Drawing.SystemColors.Control
		Label112.Cursor = System.Windows.Forms.Cursors.Default
		Label112.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label112.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label112.Location = New System.Drawing.Point(300, 18)
		Label112.Name = "Label112"
		Label112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label112.Size = New System.Drawing.Size(40, 20)
		Label112.TabIndex = 95
		Label112.Text = "Axis 3 :"
		Label109.BackColor = System.Drawing.Color.Chartreuse
		Me.Label109.Location = New System.Drawing.Point(280, 20)
		Label109.Name = "Label109"
		Me.Label109.Size = New System.Drawing.Size(16, 8)
		Label109.TabIndex = 94
		Label110.BackColor = System.Drawing.SystemColors.Control
		Label110.Cursor = System.Windows.Forms.Cursors.Default
		Label110.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label110.Location = New System.Drawing.Point(244, 18)
		Label110.Name = "Label110"
		Label110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label110.Size = New System.Drawing.Size(40, 20)
		Label110.TabIndex = 93
		Label110.Text = "Axis 2 :"
		Frame5.BackColor = System.Drawing.SystemColors.Control
		Frame5.Controls.Add(Command_Position_4)
		Frame5.Controls.Add(Label107)
		Frame5.Controls.Add(Label108)
		Frame5.Controls.Add(Show_Vel_4)
		Frame5.Controls.Add(cmd_GO_UP_4)
		Frame5.Controls.Add(cmd_STOP_4)
		Frame5.Controls.Add(cmd_GO_DOWN_4)
		Frame5.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame5.Location = New System.Drawing.Point(368, 168)
		Frame5.Name = "Frame5"
		Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(249, 55)
		Frame5.TabIndex = 92
		Frame5.TabStop = False
		Frame5.Text = "Axis 3"
		Command_Position_4.AcceptsReturn = True
		Command_Position_4.AutoSize = False
		Command_Position_4.BackColor = System.Drawing.SystemColors.Window
		Command_Position_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Command_Position_4.Enabled = False
		Command_Position_4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold)
		Command_Position_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_4.Location = New System.Drawing.Point(40, 16)
		Command_Position_4.MaxLength = 0
		Command_Position_4.Name = "Command_Position_4"
		Command_Position_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_4.Size = New System.Drawing.Size(88, 16)
		Command_Position_4.TabIndex = 83
		Command_Position_4.Text = "0"
		Label107.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label107.ForeColor = System.Drawing.Color.Black
		Me.Label107.Location = New System.Drawing.Point(128, 16)
		Label107.Name = "Label107"
		Me.Label107.Size = New System.Drawing.Size(24, 16)
		Label107.TabIndex = 93
		Label107.Text = "Vel"
		Label108.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label108.ForeColor = System.Drawing.Color.Black
		Me.Label108.Location = New System.Drawing.Point(8, 16)
		Label108.Name = "Label108"
		Me.Label108.Size = New System.Drawing.Size(32, 16)
		Label108.TabIndex = 92
		Label108.Text = "Pos"
		Show_Vel_4.AcceptsReturn = True
		Show_Vel_4.AutoSize = False
		Show_Vel_4.BackColor = System.Drawing.SystemColors.Window
		Show_Vel_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Show_Vel_4.Enabled = False
		Show_Vel_4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold)
		Show_Vel_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_4.Location = New System.Drawing.Point(152, 16)
		Show_Vel_4.MaxLength = 0
		Show_Vel_4.Name = "Show_Vel_4"
		Show_Vel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_4.Size = New System.Drawing.Size(89, 16)
		Show_Vel_4.TabIndex = 84
		Show_Vel_4.Text = "0"
		cmd_GO_UP_4.BackColor = System.Drawing.SystemColors.Control
		cmd_GO_UP_4.Cursor = System.Windows.Forms.Cursors.Default
		cmd_GO_UP_4.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_GO_UP_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_4.Location = New System.Drawing.Point(8, 32)
		cmd_GO_UP_4.Name = "cmd_GO_UP_4"
		cmd_GO_UP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_4.Size = New System.Drawing.Size(64, 20)
		cmd_GO_UP_4.TabIndex = 68
		cmd_GO_UP_4.Text = "<<  +"
		cmd_STOP_4.BackColor = System.Drawing.SystemColors.Control
		cmd_STOP_4.Cursor = System.Windows.Forms.Cursors.Default
		cmd_STOP_4.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_STOP_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_4.Location = New System.Drawing.Point(96, 32)
		cmd_STOP_4.Name = "cmd_STOP_4"
		cmd_STOP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_4.Size = New System.Drawing.Size(64, 20)
		cmd_STOP_4.TabIndex = 67
		cmd_STOP_4.Text = "STOP"
		cmd_GO_DOWN_4.BackColor = System.Drawing.SystemColors.Control
		cmd_GO_DOWN_4.Cursor = System.Windows.Forms.Cursors.Default
		cmd_GO_DOWN_4.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_GO_DOWN_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_4.Location = New System.Drawing.Point(176, 32)
		cmd_GO_DOWN_4.Name = "cmd_GO_DOWN_4"
		cmd_GO_DOWN_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_4.Size = New System.Drawing.Size(64, 20)
		cmd_GO_DOWN_4.TabIndex = 66
		cmd_GO_DOWN_4.Text = "-  >>"
		Frame4.BackColor = System.Drawing.SystemColors.Control
		Frame4.Controls.Add(Command_Position_3)
		Frame4.Controls.Add(Label105)
		Frame4.Controls.Add(Label106)
		Frame4.Controls.Add(Show_Vel_3)
		Frame4.Controls.Add(cmd_GO_UP_3)
		Frame4.Controls.Add(cmd_STOP_3)
		Frame4.Controls.Add(cmd_GO_DOWN_3)
		Frame4.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame4.Location = New System.Drawing.Point(368, 112)
		Frame4.Name = "Frame4"
		Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(249, 55)
		Frame4.TabIndex = 91
		Frame4.TabStop = False
		Frame4.Text = "Axis 2"
		Command_Position_3.AcceptsReturn = True
		Command_Position_3.AutoSize = False
		Command_Position_3.BackColor = System.Drawing.SystemColors.Window
		Command_Position_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Command_Position_3.Enabled = False
		Command_Position_3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold)
		Command_Position_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_3.Location = New System.Drawing.Point(40, 16)
		Command_Position_3.MaxLength = 0
		Command_Position_3.Name = "Command_Position_3"
		Command_Position_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_3.Size = New System.Drawing.Size(88, 16)
		Command_Position_3.TabIndex = 83
		Command_Position_3.Text = "0"
		Label105.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label105.ForeColor = System.Drawing.Color.Black
		Me.Label105.Location = New System.Drawing.Point(128, 16)
		Label105.Name = "Label105"
		Me.Label105.Size = New System.Drawing.Size(24, 16)
		Label105.TabIndex = 91
		Label105.Text = "Vel"
		Label106.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label106.ForeColor = System.Drawing.Color.Black
		Me.Label106.Location = New System.Drawing.Point(8, 16)
		Label106.Name = "Label106"
		Me.Label106.Size = New System.Drawing.Size(32, 16)
		Label106.TabIndex = 90
		Label106.Text = "Pos"
		Show_Vel_3.AcceptsReturn = True
		Show_Vel_3.AutoSize = False
		Show_Vel_3.BackColor = System.Drawing.SystemColors.Window
		Show_Vel_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Show_Vel_3.Enabled = False
		Show_Vel_3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold)
		Show_Vel_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_3.Location = New System.Drawing.Point(152, 16)
		Show_Vel_3.MaxLength = 0
		Show_Vel_3.Name = "Show_Vel_3"
		Show_Vel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_3.Size = New System.Drawing.Size(89, 16)
		Show_Vel_3.TabIndex = 84
		Show_Vel_3.Text = "0"
		cmd_GO_UP_3.BackColor = System.Drawing.SystemColors.Control
		cmd_GO_UP_3.Cursor = System.Windows.Forms.Cursors.Default
		cmd_GO_UP_3.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_GO_UP_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_3.Location = New System.Drawing.Point(8, 32)
		cmd_GO_UP_3.Name = "cmd_GO_UP_3"
		cmd_GO_UP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_3.Size = New System.Drawing.Size(64, 20)
		cmd_GO_UP_3.TabIndex = 68
		cmd_GO_UP_3.Text = "<<  +"
		cmd_STOP_3.BackColor = System.Drawing.SystemColors.Control
		cmd_STOP_3.Cursor = System.Windows.Forms.Cursors.Default
		cmd_STOP_3.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_STOP_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_3.Location = New System.Drawing.Point(96, 32)
		cmd_STOP_3.Name = "cmd_STOP_3"
		cmd_STOP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_3.Size = New System.Drawing.Size(64, 20)
		cmd_STOP_3.TabIndex = 67
		cmd_STOP_3.Text = "STOP"
		cmd_GO_DOWN_3.BackColor = System.Drawing.SystemColors.Control
		cmd_GO_DOWN_3.Cursor = System.Windows.Forms.Cursors.Default
		cmd_GO_DOWN_3.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_GO_DOWN_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_3.Location = New System.Drawing.Point(176, 32)
		cmd_GO_DOWN_3.Name = "cmd_GO_DOWN_3"
		cmd_GO_DOWN_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_3.Size = New System.Drawing.Size(64, 20)
		cmd_GO_DOWN_3.TabIndex = 66
		cmd_GO_DOWN_3.Text = "-  >>"
		Frame9.BackColor = System.Drawing.SystemColors.Control
		Frame9.Controls.Add(Label101)
		Frame9.Controls.Add(Label102)
		Frame9.Controls.Add(Show_Vel_1)
		Frame9.Controls.Add(Command_Position_1)
		Frame9.Controls.Add(cmd_GO_DOWN_1)
		Frame9.Controls.Add(cmd_STOP_1)
		Frame9.Controls.Add(cmd_GO_UP_1)
		Frame9.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame9.Location = New System.Drawing.Point(368, 2)
		Frame9.Name = "Frame9"
		Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame9.Size = New System.Drawing.Size(249, 55)
		Frame9.TabIndex = 74
		Frame9.TabStop = False
		Frame9.Text = "Axis 0"
		Label101.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label101.ForeColor = System.Drawing.Color.Black
		Me.Label101.Location = New System.Drawing.Point(128, 16)
		Label101.Name = "Label101"
		Me.Label101.Size = New System.Drawing.Size(24, 16)
		Label101.TabIndex = 87
		Label101.Text = "Vel"
		Label102.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label102.ForeColor = System.Drawing.Color.Black
		Me.Label102.Location = New System.Drawing.Point(8, 16)
		Label102.Name = "Label102"
		Me.Label102.Size = New System.Drawing.Size(32, 16)
		Label102.TabIndex = 86
		Label102.Text = "Pos"
		Show_Vel_1.AcceptsReturn = True
		Show_Vel_1.AutoSize = False
		Show_Vel_1.BackColor = System.Drawing.SystemColors.Window
		Show_Vel_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Show_Vel_1.Enabled = False
		Show_Vel_1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold)
		Show_Vel_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_1.Location = New System.Drawing.Point(152, 16)
		Show_Vel_1.MaxLength = 0
		Show_Vel_1.Name = "Show_Vel_1"
		Show_Vel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_1.Size = New System.Drawing.Size(89, 16)
		Show_Vel_1.TabIndex = 83
		Show_Vel_1.Text = "0"
		Command_Position_1.AcceptsReturn = True
		Command_Position_1.AutoSize = False
		Command_Position_1.BackColor = System.Drawing.SystemColors.Window
		Command_Position_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Command_Position_1.Enabled = False
		Command_Position_1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Command_Position_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_1.Location = New System.Drawing.Point(40, 16)
		Command_Position_1.MaxLength = 0
		Command_Position_1.Name = "Command_Position_1"
		Command_Position_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_1.Size = New System.Drawing.Size(89, 16)
		Command_Position_1.TabIndex = 82
		Command_Position_1.Text = "0"
		cmd_GO_DOWN_1.BackColor = System.Drawing.SystemColors.Control
		cmd_GO_DOWN_1.Cursor = System.Windows.Forms.Cursors.Default
		cmd_GO_DOWN_1.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_GO_DOWN_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_1.Location = New System.Drawing.Point(176, 32)
		cmd_GO_DOWN_1.Name = "cmd_GO_DOWN_1"
		cmd_GO_DOWN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_1.Size = New System.Drawing.Size(64, 20)
		cmd_GO_DOWN_1.TabIndex = 77
		cmd_GO_DOWN_1.Text = "-  >>"
		cmd_STOP_1.BackColor = System.Drawing.SystemColors.Control
		cmd_STOP_1.Cursor = System.Windows.Forms.Cursors.Default
		cmd_STOP_1.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_STOP_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_1.Location = New System.Drawing.Point(91, 32)
		cmd_STOP_1.Name = "cmd_STOP_1"
		cmd_STOP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_1.Size = New System.Drawing.Size(64, 20)
		cmd_STOP_1.TabIndex = 76
		cmd_STOP_1.Text = "STOP"
		cmd_GO_UP_1.BackColor = System.Drawing.SystemColors.Control
		cmd_GO_UP_1.Cursor = System.Windows.Forms.Cursors.Default
		cmd_GO_UP_1.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_GO_UP_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_1.Location = New System.Drawing.Point(8, 32)
		cmd_GO_UP_1.Name = "cmd_GO_UP_1"
		cmd_GO_UP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_1.Size = New System.Drawing.Size(64, 20)
		cmd_GO_UP_1.TabIndex = 75
		cmd_GO_UP_1.Text = "<<  +"
		Line2.BackColor = System.Drawing.Color.Yellow
		Line2.ForeColor = System.Drawing.Color.Honeydew
		Me.Line2.Location = New System.Drawing.Point(226, 20)
		Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(16, 8)
		Line2.TabIndex = 88
		Line1.BackColor = System.Drawing.Color.Red
		Me.Line1.Location = New System.Drawing.Point(172, 20)
		Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(16, 8)
		Line1.TabIndex = 89
		Label21.BackColor = System.Drawing.SystemColors.Control
		Label21.Cursor = System.Windows.Forms.Cursors.Default
		Label21.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label21.Location = New System.Drawing.Point(190, 18)
		Label21.Name = "Label21"
		Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(41, 20)
		Label21.TabIndex = 64
		Label21.Text = "Axis 1 :"
		Label20.BackColor = System.Drawing.SystemColors.Control
		Label20.Cursor = System.Windows.Forms.Cursors.Default
		Label20.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label20.Location = New System.Drawing.Point(136, 18)
		Label20.Name = "Label20"
		Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(40, 20)
		Label20.TabIndex = 63
		Label20.Text = "Axis 0 :"
		Label7.BackColor = System.Drawing.SystemColors.Control
		Label7.Cursor = System.Windows.Forms.Cursors.Default
		Label7.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 18)
		Label7.Name = "Label7"
		Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(33, 20)
		Label7.TabIndex = 62
		Label7.Text = "PPS"
		Label6.BackColor = System.Drawing.SystemColors.Control
		Label6.Cursor = System.Windows.Forms.Cursors.Default
		Label6.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label6.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label6.Location = New System.Drawing.Point(40, 16)
		Label6.Name = "Label6"
		Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(96, 20)
		Label6.TabIndex = 61
		Label6.Text = "Velocity Profile"
		Frame2.BackColor = System.Drawing.SystemColors.Control
		Frame2.Controls.Add(Label103)
		Frame2.Controls.Add(Label104)
		Frame2.Controls.Add(Show_Vel_2)
		Frame2.Controls.Add(Command_Position_2)
		Frame2.Controls.Add(cmd_GO_UP_2)
		Frame2.Controls.Add(cmd_STOP_2)
		Frame2.Controls.Add(cmd_GO_DOWN_2)
		Frame2.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame2.Location = New System.Drawing.Point(368, 56)
		Frame2.Name = "Frame2"
		Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(249, 55)
		Frame2.TabIndex = 65
		Frame2.TabStop = False
		Frame2.Text = "Axis 1"
		Label103.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label103.ForeColor = System.Drawing.Color.Black
		Me.Label103.Location = New System.Drawing.Point(128, 16)
		Label103.Name = "Label103"
		Me.Label103.Size = New System.Drawing.Size(24, 16)
		Label103.TabIndex = 89
		Label103.Text = "Vel"
		Label104.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label104.ForeColor = System.Drawing.Color.Black
		Me.Label104.Location = New System.Drawing.Point(8, 16)
		Label104.Name = "Label104"
		Me.Label104.Size = New System.Drawing.Size(32, 16)
		Label104.TabIndex = 88
		Label104.Text = "Pos"
		Show_Vel_2.AcceptsReturn = True
		Show_Vel_2.AutoSize = False
		Show_Vel_2.BackColor = System.Drawing.SystemColors.Window
		Show_Vel_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Show_Vel_2.Enabled = False
		Show_Vel_2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold)
		Show_Vel_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_2.Location = New System.Drawing.Point(152, 16)
		Show_Vel_2.MaxLength = 0
		Show_Vel_2.Name = "Show_Vel_2"
		Show_Vel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_2.Size = New System.Drawing.Size(89, 16)
		Show_Vel_2.TabIndex = 84
		Show_Vel_2.Text = "0"
		Command_Position_2.AcceptsReturn = True
		Command_Position_2.AutoSize = False
		Command_Position_2.BackColor = System.Drawing.SystemColors.Window
		Command_Position_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Command_Position_2.Enabled = False
		Command_Position_2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold)
		Command_Position_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_2.Location = New System.Drawing.Point(40, 16)
		Command_Position_2.MaxLength = 0
		Command_Position_2.Name = "Command_Position_2"
		Command_Position_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_2.Size = New System.Drawing.Size(89, 16)
		Command_Position_2.TabIndex = 83
		Command_Position_2.Text = "0"
		cmd_GO_UP_2.BackColor = System.Drawing.SystemColors.Control
		cmd_GO_UP_2.Cursor = System.Windows.Forms.Cursors.Default
		cmd_GO_UP_2.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_GO_UP_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_2.Location = New System.Drawing.Point(8, 32)
		cmd_GO_UP_2.Name = "cmd_GO_UP_2"
		cmd_GO_UP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_2.Size = New System.Drawing.Size(64, 20)
		cmd_GO_UP_2.TabIndex = 68
		cmd_GO_UP_2.Text = "<<  +"
		cmd_STOP_2.BackColor = System.Drawing.SystemColors.Control
		cmd_STOP_2.Cursor = System.Windows.Forms.Cursors.Default
		cmd_STOP_2.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_STOP_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_2.Location = New System.Drawing.Point(96, 32)
		cmd_STOP_2.Name = "cmd_STOP_2"
		cmd_STOP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_2.Size = New System.Drawing.Size(64, 20)
		cmd_STOP_2.TabIndex = 67
		cmd_STOP_2.Text = "STOP"
		cmd_GO_DOWN_2.BackColor = System.Drawing.SystemColors.Control
		cmd_GO_DOWN_2.Cursor = System.Windows.Forms.Cursors.Default
		cmd_GO_DOWN_2.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmd_GO_DOWN_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_2.Location = New System.Drawing.Point(176, 32)
		cmd_GO_DOWN_2.Name = "cmd_GO_DOWN_2"
		cmd_GO_DOWN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_2.Size = New System.Drawing.Size(64, 20)
		cmd_GO_DOWN_2.TabIndex = 66
		cmd_GO_DOWN_2.Text = "-  >>"
		Frame10.BackColor = System.Drawing.SystemColors.Control
		Frame10.Controls.Add(Label5)
		Frame10.Controls.Add(Label52)
		Frame10.Controls.Add(Label53)
		Frame10.Controls.Add(Label54)
		Frame10.Controls.Add(Label55)
		Frame10.Controls.Add(Label56)
		Frame10.Controls.Add(Label57)
		Frame10.Controls.Add(Label58)
		Frame10.Controls.Add(Label59)
		Frame10.Controls.Add(DBoolean9)
		Frame10.Controls.Add(Label60)
		Frame10.Controls.Add(Label61)
		Frame10.Controls.Add(Label62)
		Frame10.Controls.Add(Label63)
		Frame10.Controls.Add(Label64)
		Frame10.Controls.Add(Label65)
		Frame10.Controls.Add(GroupBox8)
		Frame10.Controls.Add(GroupBox9)
		Frame10.Controls.Add(Move_Delay_3)
		Frame10.Controls.Add(Label66)
		Frame10.Controls.Add(Next_Axis_3)
		Frame10.Controls.Add(Next_Card_3)
		Frame10.Controls.Add(GroupBox10)
		Frame10.Controls.Add(GroupBox11)
		Frame10.Controls.Add(T_Deceleration_3)
		Frame10.Controls.Add(T_Acceleration_3)
		Frame10.Controls.Add(Maximum_Velocity_3)
		Frame10.Controls.Add(Start_Velocity_3)
		Frame10.Controls.Add(Label72)
		Frame10.Controls.Add(Label73)
		Frame10.Controls.Add(Label74)
		Frame10.Controls.Add(Label75)
		Frame10.Font = New System.Drawing.Font("Arial", 12!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame10.Location = New System.Drawing.Point(5, 201)
		Frame10.Name = "Frame10"
		Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame10.Size = New System.Drawing.Size(368, 200)
		Frame10.TabIndex = 123
		Frame10.TabStop = False
		Frame10.Text = "Card 0 Axis 2"
		Label5.BackColor = System.Drawing.SystemColors.Control
		Label5.Cursor = System.Windows.Forms.Cursors.Default
		Label5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(192, 184)
		Label5.Name = "Label5"
		Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(27, 13)
		Label5.TabIndex = 117
		Label5.Text = "ERC"
		Label52.BackColor = System.Drawing.SystemColors.Control
		Label52.Cursor = System.Windows.Forms.Cursors.Default
		Label52.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label52.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label52.Location = New System.Drawing.Point(124, 184)
		Label52.Name = "Label52"
		Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label52.Size = New System.Drawing.Size(24, 13)
		Label52.TabIndex = 123
		Label52.Text = "DIR"
		Label53.BackColor = System.Drawing.SystemColors.Control
		Label53.Cursor = System.Windows.Forms.Cursors.Default
		Label53.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label53.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label53.Location = New System.Drawing.Point(100, 184)
		Label53.Name = "Label53"
		Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label53.Size = New System.Drawing.Size(28, 13)
		Label53.TabIndex = 116
		Label53.Text = "ORG"
		Label54.BackColor = System.Drawing.SystemColors.Control
		Label54.Cursor = System.Windows.Forms.Cursors.Default
		Label54.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label54.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label54.Location = New System.Drawing.Point(256, 184)
		Label54.Name = "Label54"
		Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label54.Size = New System.Drawing.Size(24, 13)
		Label54.TabIndex = 127
		Label54.Text = "LTC"
		Label55.BackColor = System.Drawing.SystemColors.Control
		Label55.Cursor = System.Windows.Forms.Cursors.Default
		Label55.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label55.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label55.Location = New System.Drawing.Point(320, 184)
		Label55.Name = "Label55"
		Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label55.Size = New System.Drawing.Size(32, 13)
		Label55.TabIndex = 126
		Label55.Text = "SVON"
		Label56.BackColor = System.Drawing.SystemColors.Control
		Label56.Cursor = System.Windows.Forms.Cursors.Default
		Label56.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label56.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label56.Location = New System.Drawing.Point(168, 184)
		Label56.Name = "Label56"
		Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label56.Size = New System.Drawing.Size(28, 13)
		Label56.TabIndex = 125
		Label56.Text = "PCS"
		Label57.BackColor = System.Drawing.SystemColors.Control
		Label57.Cursor = System.Windows.Forms.Cursors.Default
		Label57.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label57.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label57.Location = New System.Drawing.Point(146, 184)
		Label57.Name = "Label57"
		Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label57.Size = New System.Drawing.Size(30, 13)
		Label57.TabIndex = 124
		Label57.Text = "EMG"
		Label58.BackColor = System.Drawing.SystemColors.Control
		Label58.Cursor = System.Windows.Forms.Cursors.Default
		Label58.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label58.Location = New System.Drawing.Point(302, 184)
		Label58.Name = "Label58"
		Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label58.Size = New System.Drawing.Size(32, 13)
		Label58.TabIndex = 122
		Label58.Text = "INP"
		Label59.BackColor = System.Drawing.SystemColors.Control
		Label59.Cursor = System.Windows.Forms.Cursors.Default
		Label59.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label59.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label59.Location = New System.Drawing.Point(280, 184)
		Label59.Name = "Label59"
		Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label59.Size = New System.Drawing.Size(24, 13)
		Label59.TabIndex = 121
		Label59.Text = "SD"
		DBoolean9.ContainingControl = Me
		Me.DBoolean9.Enabled = True
		Me.DBoolean9.Location = New System.Drawing.Point(16, 160)
		Me.DBoolean9.Name = "DBoolean9"
		Me.DBoolean9.OcxState = CType(resources.GetObject("DBoolean9.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DBoolean9.Size = New System.Drawing.Size(338, 20)
		Me.DBoolean9.TabIndex = 120
		Label60.BackColor = System.Drawing.SystemColors.Control
		Label60.Cursor = System.Windows.Forms.Cursors.Default
		Label60.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label60.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label60.Location = New System.Drawing.Point(232, 184)
		Label60.Name = "Label60"
		Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label60.Size = New System.Drawing.Size(24, 13)
		Label60.TabIndex = 119
		Label60.Text = "CLR"
		Label61.BackColor = System.Drawing.SystemColors.Control
		Label61.Cursor = System.Windows.Forms.Cursors.Default
		Label61.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label61.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label61.Location = New System.Drawing.Point(216, 184)
		Label61.Name = "Label61"
		Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label61.Size = New System.Drawing.Size(18, 13)
		Label61.TabIndex = 118
		Label61.Text = "EZ"
		Label62.BackColor = System.Drawing.SystemColors.Control
		Label62.Cursor = System.Windows.Forms.Cursors.Default
		Label62.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label62.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label62.Location = New System.Drawing.Point(80, 184)
		Label62.Name = "Label62"
		Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label62.Size = New System.Drawing.Size(24, 13)
		Label62.TabIndex = 115
		Label62.Text = "-EL"
		Label63.BackColor = System.Drawing.SystemColors.Control
		Label63.Cursor = System.Windows.Forms.Cursors.Default
		Label63.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label63.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label63.Location = New System.Drawing.Point(56, 184)
		Label63.Name = "Label63"
		Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label63.Size = New System.Drawing.Size(24, 13)
		Label63.TabIndex = 114
		Label63.Text = "+EL"
		Label64.BackColor = System.Drawing.SystemColors.Control
		Label64.Cursor = System.Windows.Forms.Cursors.Default
		Label64.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label64.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label64.Location = New System.Drawing.Point(34, 184)
		Label64.Name = "Label64"
		Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label64.Size = New System.Drawing.Size(24, 13)
		Label64.TabIndex = 113
		Label64.Text = "ALM"
		Label65.BackColor = System.Drawing.SystemColors.Control
		Label65.Cursor = System.Windows.Forms.Cursors.Default
		Label65.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label65.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label65.Location = New System.Drawing.Point(10, 184)
		Label65.Name = "Label65"
		Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label65.Size = New System.Drawing.Size(30, 13)
		Label65.TabIndex = 112
		Label65.Text = "RDY"
		GroupBox8.BackColor = System.Drawing.SystemColors.Control
		GroupBox8.Controls.Add(Repeat_Mode_ON_3)
		GroupBox8.Controls.Add(Repeat_Mode_OFF_3)
		GroupBox8.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox8.Location = New System.Drawing.Point(8, 112)
		GroupBox8.Name = "GroupBox8"
		GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox8.Size = New System.Drawing.Size(96, 48)
		GroupBox8.TabIndex = 111
		GroupBox8.TabStop = False
		GroupBox8.Text = "Repeat Mode"
		Repeat_Mode_ON_3.BackColor = System.Drawing.SystemColors.Control
		Repeat_Mode_ON_3.Checked = True
		Repeat_Mode_ON_3.Cursor = System.Windows.Forms.Cursors.Default
		Repeat_Mode_ON_3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Repeat_Mode_ON_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_ON_3.Location = New System.Drawing.Point(48, 24)
		Repeat_Mode_ON_3.Name = "Repeat_Mode_ON_3"
		Repeat_Mode_ON_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_ON_3.Size = New System.Drawing.Size(48, 15)
		Repeat_Mode_ON_3.TabIndex = 38
		Repeat_Mode_ON_3.TabStop = True
		Repeat_Mode_ON_3.Text = "ON"
		Repeat_Mode_OFF_3.BackColor = System.Drawing.SystemColors.Control
		Repeat_Mode_OFF_3.Cursor = System.Windows.Forms.Cursors.Default
		Repeat_Mode_OFF_3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Repeat_Mode_OFF_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_OFF_3.Location = New System.Drawing.Point(8, 24)
		Repeat_Mode_OFF_3.Name = "Repeat_Mode_OFF_3"
		Repeat_Mode_OFF_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_OFF_3.Size = New System.Drawing.Size(40, 15)
		Repeat_Mode_OFF_3.TabIndex = 37
		Repeat_Mode_OFF_3.TabStop = True
		Repeat_Mode_OFF_3.Text = "Off"
		GroupBox9.BackColor = System.Drawing.SystemColors.Control
		GroupBox9.Controls.Add(grp_SVON_logic_C_1)
		GroupBox9.Controls.Add(grp_SVON_logic_C_0)
		GroupBox9.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox9.Location = New System.Drawing.Point(184, 112)
		GroupBox9.Name = "GroupBox9"
		GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox9.Size = New System.Drawing.Size(104, 48)
		GroupBox9.TabIndex = 110
		GroupBox9.TabStop = False
		GroupBox9.Text = "Servo On"
		grp_SVON_logic_C_1.BackColor = System.Drawing.SystemColors.Control
		grp_SVON_logic_C_1.Checked = True
		grp_SVON_logic_C_1.Cursor = System.Windows.Forms.Cursors.Default
		grp_SVON_logic_C_1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grp_SVON_logic_C_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_C_1.Location = New System.Drawing.Point(56, 24)
		grp_SVON_logic_C_1.Name = "grp_SVON_logic_C_1"
		grp_SVON_logic_C_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_C_1.Size = New System.Drawing.Size(48, 15)
		grp_SVON_logic_C_1.TabIndex = 3
		grp_SVON_logic_C_1.TabStop = True
		grp_SVON_logic_C_1.Text = "Low"
		grp_SVON_logic_C_0.BackColor = System.Drawing.SystemColors.Control
		grp_SVON_logic_C_0.Cursor = System.Windows.Forms.Cursors.Default
		grp_SVON_logic_C_0.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grp_SVON_logic_C_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_C_0.Location = New System.Drawing.Point(8, 24)
		grp_SVON_logic_C_0.Name = "grp_SVON_logic_C_0"
		grp_SVON_logic_C_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_C_0.Size = New System.Drawing.Size(56, 15)
		grp_SVON_logic_C_0.TabIndex = 2
		grp_SVON_logic_C_0.TabStop = True
		grp_SVON_logic_C_0.Text = "High"
		Move_Delay_3.AcceptsReturn = True
		Move_Delay_3.AutoSize = False
		Move_Delay_3.BackColor = System.Drawing.SystemColors.Window
		Move_Delay_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Move_Delay_3.Font = New System.Drawing.Font("Arial", 9!)
		Move_Delay_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Move_Delay_3.Location = New System.Drawing.Point(272, 32)
		Move_Delay_3.MaxLength = 0
		Move_Delay_3.Name = "Move_Delay_3"
		Move_Delay_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Move_Delay_3.Size = New System.Drawing.Size(88, 16)
		Move_Delay_3.TabIndex = 100
		Move_Delay_3.Text = "0"
		Move_Delay_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Label66.BackColor = System.Drawing.SystemColors.Control
		Label66.Cursor = System.Windows.Forms.Cursors.Default
		Label66.Font = New System.Drawing.Font("Arial", 9!)
		Label66.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label66.Location = New System.Drawing.Point(168, 32)
		Label66.Name = "Label66"
		Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label66.Size = New System.Drawing.Size(113, 19)
		Label66.TabIndex = 99
		Label66.Text = "Move Delay (sec) :"
		Next_Axis_3.BackColor = System.Drawing.SystemColors.Control
		Next_Axis_3.Cursor = System.Windows.Forms.Cursors.Default
		Next_Axis_3.Font = New System.Drawing.Font("新細明體", 9!)
		Next_Axis_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Axis_3.Location = New System.Drawing.Point(296, 136)
		Next_Axis_3.Name = "Next_Axis_3"
		Next_Axis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Axis_3.Size = New System.Drawing.Size(64, 24)
		Next_Axis_3.TabIndex = 98
		Next_Axis_3.Text = "Next Axis"
		Next_Axis_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Next_Card_3.BackColor = System.Drawing.SystemColors.Control
		Next_Card_3.Cursor = System.Windows.Forms.Cursors.Default
		Next_Card_3.Font = New System.Drawing.Font("新細明體", 9!)
		Next_Card_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Card_3.Location = New System.Drawing.Point(296, 112)
		Next_Card_3.Name = "Next_Card_3"
		Next_Card_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Card_3.Size = New System.Drawing.Size(64, 24)
		Next_Card_3.TabIndex = 97
		Next_Card_3.Text = "Next Card"
		Next_Card_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
	End Sub
#End Region 
End Class
