Partial Class fouraxisoperate64
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fouraxisoperate64))
		Me.Label53.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label53.Location = New System.Drawing.Point(240, 16)
		Me.Label53.Name = "Label53"
		Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label53.Size = New System.Drawing.Size(88, 19)
		Me.Label53.TabIndex = 103
		Me.Label53.Text = "Sacc(pps)"
		Me.Position3_1.AcceptsReturn = True
		Me.Position3_1.AutoSize = False
		Me.Position3_1.BackColor = System.Drawing.SystemColors.Window
		Me.Position3_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position3_1.Font = New Font("Arial", 9)
		Me.Position3_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position3_1.Location = New System.Drawing.Point(64, 40)
		Me.Position3_1.MaxLength = 0
		Me.Position3_1.Name = "Position3_1"
		Me.Position3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position3_1.Size = New System.Drawing.Size(64, 16)
		Me.Position3_1.TabIndex = 100
		Me.Position3_1.Text = "0"
		Me.Position3_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Position3_2.AcceptsReturn = True
		Me.Position3_2.AutoSize = False
		Me.Position3_2.BackColor = System.Drawing.SystemColors.Window
		Me.Position3_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position3_2.Font = New Font("Arial", 9)
		Me.Position3_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position3_2.Location = New System.Drawing.Point(184, 40)
		Me.Position3_2.MaxLength = 0
		Me.Position3_2.Name = "Position3_2"
		Me.Position3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position3_2.Size = New System.Drawing.Size(56, 16)
		Me.Position3_2.TabIndex = 97
		Me.Position3_2.Text = "0"
		Me.Position3_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Label54.BackColor = System.Drawing.SystemColors.Control
		Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label54.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label54.Location = New System.Drawing.Point(8, 40)
		Me.Label54.Name = "Label54"
		Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label54.Size = New System.Drawing.Size(56, 16)
		Me.Label54.TabIndex = 99
		Me.Label54.Text = "Position1:"
		Me.Label55.BackColor = System.Drawing.SystemColors.Control
		Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label55.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label55.Location = New System.Drawing.Point(128, 40)
		Me.Label55.Name = "Label55"
		Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label55.Size = New System.Drawing.Size(64, 16)
		Me.Label55.TabIndex = 98
		Me.Label55.Text = "Position2:"
		Me.cbo_Operation_Mode_3.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Operation_Mode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_Operation_Mode_3.Font = New Font("Arial", 7.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Operation_Mode_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Operation_Mode_3.Items.AddRange(New Object(){"Absolute", "Relative"})
		Me.cbo_Operation_Mode_3.Location = New System.Drawing.Point(16, 16)
		Me.cbo_Operation_Mode_3.Name = "cbo_Operation_Mode_3"
		Me.cbo_Operation_Mode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Operation_Mode_3.Size = New System.Drawing.Size(112, 20)
		Me.cbo_Operation_Mode_3.TabIndex = 12
		Me.Distance3.AcceptsReturn = True
		Me.Distance3.AutoSize = False
		Me.Distance3.BackColor = System.Drawing.SystemColors.Window
		Me.Distance3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Distance3.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Distance3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Distance3.Location = New System.Drawing.Point(184, 16)
		Me.Distance3.MaxLength = 0
		Me.Distance3.Name = "Distance3"
		Me.Distance3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Distance3.Size = New System.Drawing.Size(56, 16)
		Me.Distance3.TabIndex = 11
		Me.Distance3.Text = "100000"
		Me.Label56.BackColor = System.Drawing.SystemColors.Control
		Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label56.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label56.Location = New System.Drawing.Point(128, 16)
		Me.Label56.Name = "Label56"
		Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label56.Size = New System.Drawing.Size(56, 19)
		Me.Label56.TabIndex = 13
		Me.Label56.Text = "Distance :"
		Me.T_Deceleration_3.AcceptsReturn = True
		Me.T_Deceleration_3.AutoSize = False
		Me.T_Deceleration_3.BackColor = System.Drawing.SystemColors.Window
		Me.T_Deceleration_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Deceleration_3.Font = New Font("Arial", 9)
		Me.T_Deceleration_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Deceleration_3.Location = New System.Drawing.Point(312, 16)
		Me.T_Deceleration_3.MaxLength = 0
		Me.T_Deceleration_3.Name = "T_Deceleration_3"
		Me.T_Deceleration_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Deceleration_3.Size = New System.Drawing.Size(40, 16)
		Me.T_Deceleration_3.TabIndex = 9
		Me.T_Deceleration_3.Text = "0.1"
		Me.T_Deceleration_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.T_Acceleration_3.AcceptsReturn = True
		Me.T_Acceleration_3.AutoSize = False
		Me.T_Acceleration_3.BackColor = System.Drawing.SystemColors.Window
		Me.T_Acceleration_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Acceleration_3.Font = New Font("Arial", 9)
		Me.T_Acceleration_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Acceleration_3.Location = New System.Drawing.Point(224, 16)
		Me.T_Acceleration_3.MaxLength = 0
		Me.T_Acceleration_3.Name = "T_Acceleration_3"
		Me.T_Acceleration_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Acceleration_3.Size = New System.Drawing.Size(40, 16)
		Me.T_Acceleration_3.TabIndex = 8
		Me.T_Acceleration_3.Text = "0.1"
		Me.T_Acceleration_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Maximum_Velocity_3.AcceptsReturn = True
		Me.Maximum_Velocity_3.AutoSize = False
		Me.Maximum_Velocity_3.BackColor = System.Drawing.SystemColors.Window
		Me.Maximum_Velocity_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Maximum_Velocity_3.Font = New Font("Arial", 9)
		Me.Maximum_Velocity_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Maximum_Velocity_3.Location = New System.Drawing.Point(112, 32)
		Me.Maximum_Velocity_3.MaxLength = 0
		Me.Maximum_Velocity_3.Name = "Maximum_Velocity_3"
		Me.Maximum_Velocity_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Maximum_Velocity_3.Size = New System.Drawing.Size(64, 16)
		Me.Maximum_Velocity_3.TabIndex = 7
		Me.Maximum_Velocity_3.Text = "1000"
		Me.Maximum_Velocity_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Start_Velocity_3.AcceptsReturn = True
		Me.Start_Velocity_3.AutoSize = False
		Me.Start_Velocity_3.BackColor = System.Drawing.SystemColors.Window
		Me.Start_Velocity_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Start_Velocity_3.Font = New Font("Arial", 9)
		Me.Start_Velocity_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Start_Velocity_3.Location = New System.Drawing.Point(112, 16)
		Me.Start_Velocity_3.MaxLength = 0
		Me.Start_Velocity_3.Name = "Start_Velocity_3"
		Me.Start_Velocity_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Start_Velocity_3.Size = New System.Drawing.Size(64, 16)
		Me.Start_Velocity_3.TabIndex = 6
		Me.Start_Velocity_3.Text = "100"
		Me.Start_Velocity_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Frame5_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame5_2.Controls.Add(Me.Repeat_Mode_ON_3)
		Me._Frame5_2.Controls.Add(Me.Repeat_Mode_OFF_3)
		Me._Frame5_2.Font = New Font("Arial", 7.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame5_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Frame5_2.Location = New System.Drawing.Point(8, 112)
		Me._Frame5_2.Name = "_Frame5_2"
		Me._Frame5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_2.Size = New System.Drawing.Size(96, 40)
		Me._Frame5_2.TabIndex = 1
		Me._Frame5_2.TabStop = False
		Me._Frame5_2.Text = "Repeat Mode"
		Me.Repeat_Mode_ON_3.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_ON_3.Checked = True
		Me.Repeat_Mode_ON_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_ON_3.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_ON_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_ON_3.Location = New System.Drawing.Point(48, 16)
		Me.Repeat_Mode_ON_3.Name = "Repeat_Mode_ON_3"
		Me.Repeat_Mode_ON_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_ON_3.Size = New System.Drawing.Size(48, 16)
		Me.Repeat_Mode_ON_3.TabIndex = 3
		Me.Repeat_Mode_ON_3.TabStop = True
		Me.Repeat_Mode_ON_3.Text = "ON"
		Me.Repeat_Mode_OFF_3.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_OFF_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_OFF_3.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_OFF_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_OFF_3.Location = New System.Drawing.Point(8, 16)
		Me.Repeat_Mode_OFF_3.Name = "Repeat_Mode_OFF_3"
		Me.Repeat_Mode_OFF_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_OFF_3.Size = New System.Drawing.Size(40, 16)
		Me.Repeat_Mode_OFF_3.TabIndex = 2
		Me.Repeat_Mode_OFF_3.TabStop = True
		Me.Repeat_Mode_OFF_3.Text = "Off"
		Me.Label57.BackColor = System.Drawing.SystemColors.Control
		Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label57.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label57.Location = New System.Drawing.Point(264, 16)
		Me.Label57.Name = "Label57"
		Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label57.Size = New System.Drawing.Size(64, 20)
		Me.Label57.TabIndex = 27
		Me.Label57.Text = "Tdec(s)"
		Me.Label58.BackColor = System.Drawing.SystemColors.Control
		Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label58.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label58.Location = New System.Drawing.Point(176, 16)
		Me.Label58.Name = "Label58"
		Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label58.Size = New System.Drawing.Size(48, 19)
		Me.Label58.TabIndex = 26
		Me.Label58.Text = "Tacc(s)"
		Me.Label59.BackColor = System.Drawing.SystemColors.Control
		Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label59.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label59.Location = New System.Drawing.Point(8, 32)
		Me.Label59.Name = "Label59"
		Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label59.Size = New System.Drawing.Size(144, 20)
		Me.Label59.TabIndex = 25
		Me.Label59.Text = "Max  Velocity(pps) :"
		Me.Label60.BackColor = System.Drawing.SystemColors.Control
		Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label60.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label60.Location = New System.Drawing.Point(8, 16)
		Me.Label60.Name = "Label60"
		Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label60.Size = New System.Drawing.Size(120, 19)
		Me.Label60.TabIndex = 24
		Me.Label60.Text = "Start Velocity(pps) :"
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.Next_Axis_2)
		Me.Frame8.Controls.Add(Me.DBoolean8)
		Me.Frame8.Controls.Add(Me.Label1)
		Me.Frame8.Controls.Add(Me.Label9)
		Me.Frame8.Controls.Add(Me.Label10)
		Me.Frame8.Controls.Add(Me.Label11)
		Me.Frame8.Controls.Add(Me.Label12)
		Me.Frame8.Controls.Add(Me.Label14)
		Me.Frame8.Controls.Add(Me.Label23)
		Me.Frame8.Controls.Add(Me.Label24)
		Me.Frame8.Controls.Add(Me.Label25)
		Me.Frame8.Controls.Add(Me.Label28)
		Me.Frame8.Controls.Add(Me.GroupBox6)
		Me.Frame8.Controls.Add(Me.Move_Delay_2)
		Me.Frame8.Controls.Add(Me.Label30)
		Me.Frame8.Controls.Add(Me.Next_Card_2)
		Me.Frame8.Controls.Add(Me.GroupBox2)
		Me.Frame8.Controls.Add(Me.Frame1)
		Me.Frame8.Controls.Add(Me.T_Deceleration_2)
		Me.Frame8.Controls.Add(Me.T_Acceleration_2)
		Me.Frame8.Controls.Add(Me.Maximum_Velocity_2)
		Me.Frame8.Controls.Add(Me.Start_Velocity_2)
		Me.Frame8.Controls.Add(Me._Frame5_1)
		Me.Frame8.Controls.Add(Me.Label41)
		Me.Frame8.Controls.Add(Me.Label61)
		Me.Frame8.Controls.Add(Me.Label62)
		Me.Frame8.Controls.Add(Me.Label63)
		Me.Frame8.Font = New Font("Arial", 12, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame8.Location = New System.Drawing.Point(376, 8)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(368, 192)
		Me.Frame8.TabIndex = 108
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "Card 0 Axis 1"
		Me.Next_Axis_2.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Axis_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Axis_2.Font = New Font("新細明體", 9)
		Me.Next_Axis_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Axis_2.Location = New System.Drawing.Point(296, 160)
		Me.Next_Axis_2.Name = "Next_Axis_2"
		Me.Next_Axis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Axis_2.Size = New System.Drawing.Size(64, 24)
		Me.Next_Axis_2.TabIndex = 125
		Me.Next_Axis_2.Text = "Next Axis"
		Me.Next_Axis_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.DBoolean8.ContainingControl = Me
		Me.DBoolean8.Enabled = True
		Me.DBoolean8.Location = New System.Drawing.Point(16, 152)
		Me.DBoolean8.Name = "DBoolean8"
		Me.DBoolean8.OcxState = CType(resources.GetObject("DBoolean8.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DBoolean8.Size = New System.Drawing.Size(272, 20)
		Me.DBoolean8.TabIndex = 123
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(264, 176)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(32, 12)
		Me.Label1.TabIndex = 122
		Me.Label1.Text = "INP"
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(240, 176)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(24, 12)
		Me.Label9.TabIndex = 121
		Me.Label9.Text = "SD"
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(208, 176)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(32, 12)
		Me.Label10.TabIndex = 119
		Me.Label10.Text = "CMP"
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(184, 176)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(24, 12)
		Me.Label11.TabIndex = 118
		Me.Label11.Text = "EZ"
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(152, 176)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(32, 12)
		Me.Label12.TabIndex = 117
		Me.Label12.Text = "ERC"
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(120, 176)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(36, 12)
		Me.Label14.TabIndex = 116
		Me.Label14.Text = "ORG"
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(96, 176)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(25, 12)
		Me.Label23.TabIndex = 115
		Me.Label23.Text = "-EL"
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(72, 176)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(29, 12)
		Me.Label24.TabIndex = 114
		Me.Label24.Text = "+EL"
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(40, 176)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(32, 12)
		Me.Label25.TabIndex = 113
		Me.Label25.Text = "ALM"
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(16, 176)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(32, 12)
		Me.Label28.TabIndex = 112
		Me.Label28.Text = "RDY"
		Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox6.Controls.Add(Me.grp_SVON_logic_B_1)
		Me.GroupBox6.Controls.Add(Me.grp_SVON_logic_B_0)
		Me.GroupBox6.Font = New Font("Arial", 7.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox6.Location = New System.Drawing.Point(184, 112)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox6.Size = New System.Drawing.Size(104, 40)
		Me.GroupBox6.TabIndex = 111
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Servo On"
		Me.grp_SVON_logic_B_1.BackColor = System.Drawing.SystemColors.Control
		Me.grp_SVON_logic_B_1.Checked = True
		Me.grp_SVON_logic_B_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.grp_SVON_logic_B_1.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.grp_SVON_logic_B_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_B_1.Location = New System.Drawing.Point(56, 16)
		Me.grp_SVON_logic_B_1.Name = "grp_SVON_logic_B_1"
		Me.grp_SVON_logic_B_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_B_1.Size = New System.Drawing.Size(56, 15)
		Me.grp_SVON_logic_B_1.TabIndex = 3
		Me.grp_SVON_logic_B_1.TabStop = True
		Me.grp_SVON_logic_B_1.Text = "High"
		Me.grp_SVON_logic_B_0.BackColor = System.Drawing.SystemColors.Control
		Me.grp_SVON_logic_B_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.grp_SVON_logic_B_0.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.grp_SVON_logic_B_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_B_0.Location = New System.Drawing.Point(8, 16)
		Me.grp_SVON_logic_B_0.Name = "grp_SVON_logic_B_0"
		Me.grp_SVON_logic_B_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_B_0.Size = New System.Drawing.Size(56, 15)
		Me.grp_SVON_logic_B_0.TabIndex = 2
		Me.grp_SVON_logic_B_0.TabStop = True
		Me.grp_SVON_logic_B_0.Text = "Low"
		Me.Move_Delay_2.AcceptsReturn = True
		Me.Move_Delay_2.AutoSize = False
		Me.Move_Delay_2.BackColor = System.Drawing.SystemColors.Window
		Me.Move_Delay_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Move_Delay_2.Font = New Font("Arial", 9)
		Me.Move_Delay_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Move_Delay_2.Location = New System.Drawing.Point(288, 32)
		Me.Move_Delay_2.MaxLength = 0
		Me.Move_Delay_2.Name = "Move_Delay_2"
		Me.Move_Delay_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Move_Delay_2.Size = New System.Drawing.Size(64, 16)
		Me.Move_Delay_2.TabIndex = 100
		Me.Move_Delay_2.Text = "0"
		Me.Move_Delay_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New Font("Arial", 9)
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(184, 32)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(113, 19)
		Me.Label30.TabIndex = 99
		Me.Label30.Text = "Move Delay (sec) :"
		Me.Next_Card_2.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Card_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Card_2.Font = New Font("新細明體", 9)
		Me.Next_Card_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Card_2.Location = New System.Drawing.Point(296, 120)
		Me.Next_Card_2.Name = "Next_Card_2"
		Me.Next_Card_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Card_2.Size = New System.Drawing.Size(64, 24)
		Me.Next_Card_2.TabIndex = 97
		Me.Next_Card_2.Text = "Next Card"
		Me.Next_Card_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox2.Controls.Add(Me.Vel_S_Curve_2)
		Me.GroupBox2.Controls.Add(Me.Vel_T_Curve_2)
		Me.GroupBox2.Font = New Font("Arial", 7.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox2.Location = New System.Drawing.Point(104, 112)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox2.Size = New System.Drawing.Size(80, 40)
		Me.GroupBox2.TabIndex = 96
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Vel. Profile"
		Me.Vel_S_Curve_2.BackColor = System.Drawing.SystemColors.Control
		Me.Vel_S_Curve_2.Checked = True
		Me.Vel_S_Curve_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Vel_S_Curve_2.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Vel_S_Curve_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Vel_S_Curve_2.Location = New System.Drawing.Point(40, 16)
		Me.Vel_S_Curve_2.Name = "Vel_S_Curve_2"
		Me.Vel_S_Curve_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_S_Curve_2.Size = New System.Drawing.Size(48, 15)
		Me.Vel_S_Curve_2.TabIndex = 3
		Me.Vel_S_Curve_2.TabStop = True
		Me.Vel_S_Curve_2.Text = "S"
		Me.Vel_T_Curve_2.BackColor = System.Drawing.SystemColors.Control
		Me.Vel_T_Curve_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Vel_T_Curve_2.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Vel_T_Curve_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Vel_T_Curve_2.Location = New System.Drawing.Point(8, 16)
		Me.Vel_T_Curve_2.Name = "Vel_T_Curve_2"
		Me.Vel_T_Curve_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_T_Curve_2.Size = New System.Drawing.Size(40, 15)
		Me.Vel_T_Curve_2.TabIndex = 2
		Me.Vel_T_Curve_2.TabStop = True
		Me.Vel_T_Curve_2.Text = "T"
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.S_Deceleration_2)
		Me.Frame1.Controls.Add(Me.S_Acceleration_2)
		Me.Frame1.Controls.Add(Me.Label31)
		Me.Frame1.Controls.Add(Me.Label32)
		Me.Frame1.Controls.Add(Me.Position2_1)
		Me.Frame1.Controls.Add(Me.Position2_2)
		Me.Frame1.Controls.Add(Me.Label36)
		Me.Frame1.Controls.Add(Me.Label37)
		Me.Frame1.Controls.Add(Me.cbo_Operation_Mode_2)
		Me.Frame1.Controls.Add(Me.Distance2)
		Me.Frame1.Controls.Add(Me.Label40)
		Me.Frame1.Font = New Font("Arial", 7.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame1.Location = New System.Drawing.Point(8, 48)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(352, 64)
		Me.Frame1.TabIndex = 10
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Mode"
		Me.S_Deceleration_2.AcceptsReturn = True
		Me.S_Deceleration_2.AutoSize = False
		Me.S_Deceleration_2.BackColor = System.Drawing.SystemColors.Window
		Me.S_Deceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Deceleration_2.Font = New Font("Arial", 9)
		Me.S_Deceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Deceleration_2.Location = New System.Drawing.Point(304, 40)
		Me.S_Deceleration_2.MaxLength = 0
		Me.S_Deceleration_2.Name = "S_Deceleration_2"
		Me.S_Deceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Deceleration_2.Size = New System.Drawing.Size(40, 16)
		Me.S_Deceleration_2.TabIndex = 102
		Me.S_Deceleration_2.Text = "0.1"
		Me.S_Deceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.S_Acceleration_2.AcceptsReturn = True
		Me.S_Acceleration_2.AutoSize = False
		Me.S_Acceleration_2.BackColor = System.Drawing.SystemColors.Window
		Me.S_Acceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Acceleration_2.Font = New Font("Arial", 9)
		Me.S_Acceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Acceleration_2.Location = New System.Drawing.Point(304, 16)
		Me.S_Acceleration_2.MaxLength = 0
		Me.S_Acceleration_2.Name = "S_Acceleration_2"
		Me.S_Acceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Acceleration_2.Size = New System.Drawing.Size(40, 16)
		Me.S_Acceleration_2.TabIndex = 101
		Me.S_Acceleration_2.Text = "0.1"
		Me.S_Acceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(240, 40)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(72, 20)
		Me.Label31.TabIndex = 104
		Me.Label31.Text = "Sdec(pps)"
		Me.Label32.BackColor = System.Drawing.SystemColors.Control
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(240, 16)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(88, 19)
		Me.Label32.TabIndex = 103
		Me.Label32.Text = "Sacc(pps)"
		Me.Position2_1.AcceptsReturn = True
		Me.Position2_1.AutoSize = False
		Me.Position2_1.BackColor = System.Drawing.SystemColors.Window
		Me.Position2_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position2_1.Font = New Font("Arial", 9)
		Me.Position2_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position2_1.Location = New System.Drawing.Point(64, 40)
		Me.Position2_1.MaxLength = 0
		Me.Position2_1.Name = "Position2_1"
		Me.Position2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position2_1.Size = New System.Drawing.Size(64, 16)
		Me.Position2_1.TabIndex = 100
		Me.Position2_1.Text = "0"
		Me.Position2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Position2_2.AcceptsReturn = True
		Me.Position2_2.AutoSize = False
		Me.Position2_2.BackColor = System.Drawing.SystemColors.Window
		Me.Position2_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position2_2.Font = New Font("Arial", 9)
		Me.Position2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position2_2.Location = New System.Drawing.Point(184, 40)
		Me.Position2_2.MaxLength = 0
		Me.Position2_2.Name = "Position2_2"
		Me.Position2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position2_2.Size = New System.Drawing.Size(56, 16)
		Me.Position2_2.TabIndex = 97
		Me.Position2_2.Text = "0"
		Me.Position2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Label36.BackColor = System.Drawing.SystemColors.Control
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(8, 40)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(56, 16)
		Me.Label36.TabIndex = 99
		Me.Label36.Text = "Position1:"
		Me.Label37.BackColor = System.Drawing.SystemColors.Control
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(128, 40)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(64, 16)
		Me.Label37.TabIndex = 98
		Me.Label37.Text = "Position2:"
		Me.cbo_Operation_Mode_2.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Operation_Mode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_Operation_Mode_2.Font = New Font("Arial", 7.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Operation_Mode_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Operation_Mode_2.Items.AddRange(New Object(){"Absolute", "Relative"})
		Me.cbo_Operation_Mode_2.Location = New System.Drawing.Point(16, 16)
		Me.cbo_Operation_Mode_2.Name = "cbo_Operation_Mode_2"
		Me.cbo_Operation_Mode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Operation_Mode_2.Size = New System.Drawing.Size(112, 20)
		Me.cbo_Operation_Mode_2.TabIndex = 12
		Me.Distance2.AcceptsReturn = True
		Me.Distance2.AutoSize = False
		Me.Distance2.BackColor = System.Drawing.SystemColors.Window
		Me.Distance2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Distance2.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Distance2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Distance2.Location = New System.Drawing.Point(184, 16)
		Me.Distance2.MaxLength = 0
		Me.Distance2.Name = "Distance2"
		Me.Distance2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Distance2.Size = New System.Drawing.Size(56, 16)
		Me.Distance2.TabIndex = 11
		Me.Distance2.Text = "100000"
		Me.Label40.BackColor = System.Drawing.SystemColors.Control
		Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label40.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label40.Location = New System.Drawing.Point(128, 16)
		Me.Label40.Name = "Label40"
		Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label40.Size = New System.Drawing.Size(56, 19)
		Me.Label40.TabIndex = 13
		Me.Label40.Text = "Distance :"
		Me.T_Deceleration_2.AcceptsReturn = True
		Me.T_Deceleration_2.AutoSize = False
		Me.T_Deceleration_2.BackColor = System.Drawing.SystemColors.Window
		Me.T_Deceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Deceleration_2.Font = New Font("Arial", 9)
		Me.T_Deceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Deceleration_2.Location = New System.Drawing.Point(312, 16)
		Me.T_Deceleration_2.MaxLength = 0
		Me.T_Deceleration_2.Name = "T_Deceleration_2"
		Me.T_Deceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Deceleration_2.Size = New System.Drawing.Size(40, 16)
		Me.T_Deceleration_2.TabIndex = 9
		Me.T_Deceleration_2.Text = "0.1"
		Me.T_Deceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.T_Acceleration_2.AcceptsReturn = True
		Me.T_Acceleration_2.AutoSize = False
		Me.T_Acceleration_2.BackColor = System.Drawing.SystemColors.Window
		Me.T_Acceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Acceleration_2.Font = New Font("Arial", 9)
		Me.T_Acceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Acceleration_2.Location = New System.Drawing.Point(224, 16)
		Me.T_Acceleration_2.MaxLength = 0
		Me.T_Acceleration_2.Name = "T_Acceleration_2"
		Me.T_Acceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Acceleration_2.Size = New System.Drawing.Size(40, 16)
		Me.T_Acceleration_2.TabIndex = 8
		Me.T_Acceleration_2.Text = "0.1"
		Me.T_Acceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Maximum_Velocity_2.AcceptsReturn = True
		Me.Maximum_Velocity_2.AutoSize = False
		Me.Maximum_Velocity_2.BackColor = System.Drawing.SystemColors.Window
		Me.Maximum_Velocity_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Maximum_Velocity_2.Font = New Font("Arial", 9)
		Me.Maximum_Velocity_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Maximum_Velocity_2.Location = New System.Drawing.Point(112, 32)
		Me.Maximum_Velocity_2.MaxLength = 0
		Me.Maximum_Velocity_2.Name = "Maximum_Velocity_2"
		Me.Maximum_Velocity_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Maximum_Velocity_2.Size = New System.Drawing.Size(64, 16)
		Me.Maximum_Velocity_2.TabIndex = 7
		Me.Maximum_Velocity_2.Text = "1000"
		Me.Maximum_Velocity_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Start_Velocity_2.AcceptsReturn = True
		Me.Start_Velocity_2.AutoSize = False
		Me.Start_Velocity_2.BackColor = System.Drawing.SystemColors.Window
		Me.Start_Velocity_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Start_Velocity_2.Font = New Font("Arial", 9)
		Me.Start_Velocity_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Start_Velocity_2.Location = New System.Drawing.Point(112, 16)
		Me.Start_Velocity_2.MaxLength = 0
		Me.Start_Velocity_2.Name = "Start_Velocity_2"
		Me.Start_Velocity_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Start_Velocity_2.Size = New System.Drawing.Size(64, 16)
		Me.Start_Velocity_2.TabIndex = 6
		Me.Start_Velocity_2.Text = "100"
		Me.Start_Velocity_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me._Frame5_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame5_1.Controls.Add(Me.Repeat_Mode_ON_2)
		Me._Frame5_1.Controls.Add(Me.Repeat_Mode_OFF_2)
		Me._Frame5_1.Font = New Font("Arial", 7.5!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame5_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Frame5_1.Location = New System.Drawing.Point(8, 112)
		Me._Frame5_1.Name = "_Frame5_1"
		Me._Frame5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_1.Size = New System.Drawing.Size(96, 40)
		Me._Frame5_1.TabIndex = 1
		Me._Frame5_1.TabStop = False
		Me._Frame5_1.Text = "Repeat Mode"
		Me.Repeat_Mode_ON_2.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_ON_2.Checked = True
		Me.Repeat_Mode_ON_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_ON_2.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_ON_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_ON_2.Location = New System.Drawing.Point(48, 16)
		Me.Repeat_Mode_ON_2.Name = "Repeat_Mode_ON_2"
		Me.Repeat_Mode_ON_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_ON_2.Size = New System.Drawing.Size(48, 16)
		Me.Repeat_Mode_ON_2.TabIndex = 3
		Me.Repeat_Mode_ON_2.TabStop = True
		Me.Repeat_Mode_ON_2.Text = "ON"
		Me.Repeat_Mode_OFF_2.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_OFF_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_OFF_2.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_OFF_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_OFF_2.Location = New System.Drawing.Point(8, 16)
		Me.Repeat_Mode_OFF_2.Name = "Repeat_Mode_OFF_2"
		Me.Repeat_Mode_OFF_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_OFF_2.Size = New System.Drawing.Size(40, 16)
		Me.Repeat_Mode_OFF_2.TabIndex = 2
		Me.Repeat_Mode_OFF_2.TabStop = True
		Me.Repeat_Mode_OFF_2.Text = "Off"
		Me.Label41.BackColor = System.Drawing.SystemColors.Control
		Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label41.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label41.Location = New System.Drawing.Point(264, 16)
		Me.Label41.Name = "Label41"
		Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label41.Size = New System.Drawing.Size(64, 20)
		Me.Label41.TabIndex = 27
		Me.Label41.Text = "Tdec(s)"
		Me.Label61.BackColor = System.Drawing.SystemColors.Control
		Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label61.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label61.Location = New System.Drawing.Point(176, 16)
		Me.Label61.Name = "Label61"
		Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label61.Size = New System.Drawing.Size(48, 19)
		Me.Label61.TabIndex = 26
		Me.Label61.Text = "Tacc(s)"
		Me.Label62.BackColor = System.Drawing.SystemColors.Control
		Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label62.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label62.Location = New System.Drawing.Point(8, 32)
		Me.Label62.Name = "Label62"
		Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label62.Size = New System.Drawing.Size(144, 20)
		Me.Label62.TabIndex = 25
		Me.Label62.Text = "Max  Velocity(pps) :"
		Me.Label63.BackColor = System.Drawing.SystemColors.Control
		Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label63.Font = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label63.Location = New System.Drawing.Point(8, 16)
		Me.Label63.Name = "Label63"
		Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label63.Size = New System.Drawing.Size(120, 19)
		Me.Label63.TabIndex = 24
		Me.Label63.Text = "Start Velocity(pps) :"
		Me.Frame12.BackColor = System.Drawing.SystemColors.Control
		Me.Frame12.Controls.Add(Me.Next_Axis_4)
		Me.Frame12.Controls.Add(Me.DBoolean10)
		Me.Frame12.Controls.Add(Me.Label64)
		Me.Frame12.Controls.Add(Me.Label65)
		Me.Frame12.Controls.Add(Me.Label66)
		Me.Frame12.Controls.Add(Me.Label67)
		Me.Frame12.Controls.Add(Me.Label68)
		Me.Frame12.Controls.Add(Me.Label69)
		Me.Frame12.Controls.Add(Me.Label70)
		Me.Frame12.Controls.Add(Me.Label71)
		Me.Frame12.Controls.Add(Me.Label72)
		Me.Frame12.Controls.Add(Me.Label73)
		Me.Frame12.Controls.Add(Me.GroupBox16)
		Me.Frame12.Controls.Add(Me.Move_Delay_4)
		Me.Frame12.Controls.Add(Me.Label74)
		Me.Frame12.Controls.Add(Me.Next_Card_4)
		Me.Frame12.Controls.Add(Me.GroupBox17)
		Me.Frame12.Controls.Add(Me.GroupBox18)
		Me.Frame12.Controls.Add(Me.T_Deceleration_4)
		Me.Frame12.Controls.Add(Me.T_Acceleration_4)
		Me.Frame12.Controls.Add(Me.Maximum_Velocity_4)
		Me.Frame12.Controls.Add(Me.Start_Velocity_4)
		Me.Frame12.Controls.Add(Me._Frame5_3)
		Me.Frame12.Controls.Add(Me.Label80)
		Me.Frame12.Controls.Add(Me.Label81)
		Me.Frame12.Controls.Add(Me.Label82)
		Me.Frame12.Controls.Add(Me.Label83)
		Me.Frame12.Font = New Font("Arial", 12, CType(FontStyle.Bold Or FontStyle.Italic, FontStyle), GraphicsUnit.Point, CType(0, Byte))
		Me.Frame12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame12.Location = New System.Drawing.Point(376, 200)
		Me.Frame12.Name = "Frame12"
		Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame12.Size = New System.Drawing.Size(368, 192)
		Me.Frame12.TabIndex = 109
		Me.Frame12.TabStop = False
		Me.Frame12.Text = "Card 0 Axis 3"
		Me.Next_Axis_4.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Axis_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Axis_4.Font = New Font("新細明體", 9)
		Me.Next_Axis_4.ForeColor = System.Drawing.SystemColors.ControlText
	End Sub
#End Region
End Class
