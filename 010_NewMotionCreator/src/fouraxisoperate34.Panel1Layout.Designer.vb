Partial Friend Class fouraxisoperate34
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		'IO_Status_PSD1
		Me.IO_Status_PSD1.TabIndex = 111
		Me.IO_Status_PSD1.TabStop = False
		'GroupBox5
		Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox5.Controls.Add(grp_SVON_logic_A_1)
		Me.GroupBox5.Controls.Add(grp_SVON_logic_A_0)
		Me.GroupBox5.Controls.Add(Label54)
		Me.GroupBox5.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox5.Location = New System.Drawing.Point(184, 112)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(104, 40)
		Me.GroupBox5.TabIndex = 109
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Servo On"
		'grp_SVON_logic_A_1
		Me.grp_SVON_logic_A_1.BackColor = System.Drawing.SystemColors.Control
		Me.grp_SVON_logic_A_1.Checked = True
		Me.grp_SVON_logic_A_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.grp_SVON_logic_A_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grp_SVON_logic_A_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_A_1.Location = New System.Drawing.Point(56, 16)
		Me.grp_SVON_logic_A_1.Name = "grp_SVON_logic_A_1"
		Me.grp_SVON_logic_A_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_A_1.Size = New System.Drawing.Size(48, 15)
		Me.grp_SVON_logic_A_1.TabIndex = 3
		Me.grp_SVON_logic_A_1.TabStop = True
		Me.grp_SVON_logic_A_1.Text = "Low"
		'grp_SVON_logic_A_0
		Me.grp_SVON_logic_A_0.BackColor = System.Drawing.SystemColors.Control
		Me.grp_SVON_logic_A_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.grp_SVON_logic_A_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grp_SVON_logic_A_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_A_0.Location = New System.Drawing.Point(8, 16)
		Me.grp_SVON_logic_A_0.Name = "grp_SVON_logic_A_0"
		Me.grp_SVON_logic_A_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_A_0.Size = New System.Drawing.Size(56, 15)
		Me.grp_SVON_logic_A_0.TabIndex = 2
		Me.grp_SVON_logic_A_0.TabStop = True
		Me.grp_SVON_logic_A_0.Text = "High"
		'Label54
		Me.Label54.BackColor = System.Drawing.SystemColors.Control
		Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label54.Location = New System.Drawing.Point(36, 24)
		Me.Label54.Name = "Label54"
		Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(31, 19)
		Me.Label54.TabIndex = 4
		'Move_Delay_1
		Me.Move_Delay_1.AcceptsReturn = True
		Me.Move_Delay_1.AutoSize = False
		Me.Move_Delay_1.BackColor = System.Drawing.SystemColors.Window
		Me.Move_Delay_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Move_Delay_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Move_Delay_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Move_Delay_1.Location = New System.Drawing.Point(288, 32)
		Me.Move_Delay_1.MaxLength = 0
		Me.Move_Delay_1.Name = "Move_Delay_1"
		Me.Move_Delay_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Move_Delay_1.Size = New System.Drawing.Size(64, 16)
		Me.Move_Delay_1.TabIndex = 100
		Me.Move_Delay_1.Text = "0"
		Me.Move_Delay_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Label27
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(184, 32)
        Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(114, 19)
		Me.Label27.TabIndex = 99
        Me.Label27.Text = "Move Delay (sec) :"
		'Next_Axis_1
		Me.Next_Axis_1.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Axis_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Axis_1.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Axis_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Axis_1.Location = New System.Drawing.Point(296, 152)
		Me.Next_Axis_1.Name = "Next_Axis_1"
		Me.Next_Axis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Axis_1.Size = New System.Drawing.Size(64, 24)
		Me.Next_Axis_1.TabIndex = 98
		Me.Next_Axis_1.Text = "Next Axis"
		Me.Next_Axis_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'Next_Card_1
		Me.Next_Card_1.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Card_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Card_1.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Card_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Card_1.Location = New System.Drawing.Point(296, 120)
		Me.Next_Card_1.Name = "Next_Card_1"
		Me.Next_Card_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Card_1.Size = New System.Drawing.Size(64, 24)
		Me.Next_Card_1.TabIndex = 97
		Me.Next_Card_1.Text = "Next Card"
		Me.Next_Card_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'GroupBox1
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Vel_S_Curve_1)
		Me.GroupBox1.Controls.Add(Vel_T_Curve_1)
		Me.GroupBox1.Controls.Add(Label5)
		Me.GroupBox1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox1.Location = New System.Drawing.Point(104, 112)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(80, 40)
		Me.GroupBox1.TabIndex = 96
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Vel. Profile"
		'Vel_S_Curve_1
		Me.Vel_S_Curve_1.BackColor = System.Drawing.SystemColors.Control
		Me.Vel_S_Curve_1.Checked = True
		Me.Vel_S_Curve_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Vel_S_Curve_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Vel_S_Curve_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Vel_S_Curve_1.Location = New System.Drawing.Point(40, 16)
		Me.Vel_S_Curve_1.Name = "Vel_S_Curve_1"
		Me.Vel_S_Curve_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_S_Curve_1.Size = New System.Drawing.Size(32, 15)
		Me.Vel_S_Curve_1.TabIndex = 3
		Me.Vel_S_Curve_1.TabStop = True
		Me.Vel_S_Curve_1.Text = "S"
		'Vel_T_Curve_1
		Me.Vel_T_Curve_1.BackColor = System.Drawing.SystemColors.Control
		Me.Vel_T_Curve_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Vel_T_Curve_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Vel_T_Curve_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Vel_T_Curve_1.Location = New System.Drawing.Point(8, 16)
		Me.Vel_T_Curve_1.Name = "Vel_T_Curve_1"
		Me.Vel_T_Curve_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_T_Curve_1.Size = New System.Drawing.Size(32, 15)
		Me.Vel_T_Curve_1.TabIndex = 2
		Me.Vel_T_Curve_1.TabStop = True
		Me.Vel_T_Curve_1.Text = "T"
		'Label5
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(36, 16)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(31, 24)
		Me.Label5.TabIndex = 4
		'Frame11
		Me.Frame11.BackColor = System.Drawing.SystemColors.Control
		Me.Frame11.Controls.Add(S_Deceleration_1)
		Me.Frame11.Controls.Add(S_Acceleration_1)
		Me.Frame11.Controls.Add(Label2)
		Me.Frame11.Controls.Add(Label3)
		Me.Frame11.Controls.Add(Label38)
		Me.Frame11.Controls.Add(Label39)
		Me.Frame11.Controls.Add(Label29)
		Me.Frame11.Controls.Add(Position1_1)
		Me.Frame11.Controls.Add(Position1_2)
		Me.Frame11.Controls.Add(cbo_Operation_Mode_1)
		Me.Frame11.Controls.Add(Distance1)
		Me.Frame11.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame11.Location = New System.Drawing.Point(8, 48)
		Me.Frame11.Name = "Frame11"
		Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(352, 64)
		Me.Frame11.TabIndex = 10
		Me.Frame11.TabStop = False
		Me.Frame11.Text = "Mode"
		'S_Deceleration_1
		Me.S_Deceleration_1.AcceptsReturn = True
		Me.S_Deceleration_1.AutoSize = False
		Me.S_Deceleration_1.BackColor = System.Drawing.SystemColors.Window
		Me.S_Deceleration_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Deceleration_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.S_Deceleration_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Deceleration_1.Location = New System.Drawing.Point(304, 40)
		Me.S_Deceleration_1.MaxLength = 0
		Me.S_Deceleration_1.Name = "S_Deceleration_1"
		Me.S_Deceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Deceleration_1.Size = New System.Drawing.Size(40, 16)
		Me.S_Deceleration_1.TabIndex = 104
		Me.S_Deceleration_1.Text = "0.1"
		Me.S_Deceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'S_Acceleration_1
		Me.S_Acceleration_1.AcceptsReturn = True
		Me.S_Acceleration_1.AutoSize = False
		Me.S_Acceleration_1.BackColor = System.Drawing.SystemColors.Window
		Me.S_Acceleration_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Acceleration_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.S_Acceleration_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Acceleration_1.Location = New System.Drawing.Point(304, 16)
		Me.S_Acceleration_1.MaxLength = 0
		Me.S_Acceleration_1.Name = "S_Acceleration_1"
		Me.S_Acceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Acceleration_1.Size = New System.Drawing.Size(40, 16)
		Me.S_Acceleration_1.TabIndex = 103
		Me.S_Acceleration_1.Text = "0.1"
		Me.S_Acceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Label2
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(240, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(64, 20)
		Me.Label2.TabIndex = 106
		Me.Label2.Text = "Sdec(pps)"
		'Label3
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(240, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(88, 19)
		Me.Label3.TabIndex = 105
        Me.Label3.Text = "Sacc(pps)"
		'Label38
		Me.Label38.BackColor = System.Drawing.SystemColors.Control
		Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(8, 40)
		Me.Label38.Name = "Label38"
		Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label38.Size = New System.Drawing.Size(56, 16)
		Me.Label38.TabIndex = 102
		Me.Label38.Text = "Position1:"
		'Label39
		Me.Label39.BackColor = System.Drawing.SystemColors.Control
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label39.Location = New System.Drawing.Point(128, 40)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(56, 16)
		Me.Label39.TabIndex = 101
		Me.Label39.Text = "Position2:"
		'Label29
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(128, 16)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(56, 19)
		Me.Label29.TabIndex = 100
        Me.Label29.Text = "Distance :"
		'Position1_1
		Me.Position1_1.AcceptsReturn = True
		Me.Position1_1.AutoSize = False
		Me.Position1_1.BackColor = System.Drawing.SystemColors.Window
		Me.Position1_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position1_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Position1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position1_1.Location = New System.Drawing.Point(64, 40)
		Me.Position1_1.MaxLength = 0
		Me.Position1_1.Name = "Position1_1"
		Me.Position1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position1_1.Size = New System.Drawing.Size(64, 16)
		Me.Position1_1.TabIndex = 96
		Me.Position1_1.Text = "0"
		Me.Position1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Position1_2
		Me.Position1_2.AcceptsReturn = True
		Me.Position1_2.AutoSize = False
		Me.Position1_2.BackColor = System.Drawing.SystemColors.Window
		Me.Position1_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position1_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Position1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position1_2.Location = New System.Drawing.Point(184, 40)
		Me.Position1_2.MaxLength = 0
		Me.Position1_2.Name = "Position1_2"
		Me.Position1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Position1_2.Size = New System.Drawing.Size(56, 16)
		Me.Position1_2.TabIndex = 93
		Me.Position1_2.Text = "0"
		Me.Position1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'cbo_Operation_Mode_1
		Me.cbo_Operation_Mode_1.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Operation_Mode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_Operation_Mode_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Operation_Mode_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Operation_Mode_1.Items.AddRange(New Object(){"Absolute", "Relative"})
		Me.cbo_Operation_Mode_1.Location = New System.Drawing.Point(16, 16)
		Me.cbo_Operation_Mode_1.Name = "cbo_Operation_Mode_1"
		Me.cbo_Operation_Mode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Operation_Mode_1.Size = New System.Drawing.Size(112, 20)
		Me.cbo_Operation_Mode_1.TabIndex = 12
		'Distance1
		Me.Distance1.AcceptsReturn = True
		Me.Distance1.AutoSize = False
		Me.Distance1.BackColor = System.Drawing.SystemColors.Window
		Me.Distance1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Distance1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Distance1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Distance1.Location = New System.Drawing.Point(184, 16)
		Me.Distance1.MaxLength = 0
		Me.Distance1.Name = "Distance1"
		Me.Distance1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Distance1.Size = New System.Drawing.Size(56, 16)
		Me.Distance1.TabIndex = 11
		Me.Distance1.Text = "100000"
		Me.Distance1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'T_Deceleration_1
		Me.T_Deceleration_1.AcceptsReturn = True
		Me.T_Deceleration_1.AutoSize = False
		Me.T_Deceleration_1.BackColor = System.Drawing.SystemColors.Window
		Me.T_Deceleration_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Deceleration_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.T_Deceleration_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Deceleration_1.Location = New System.Drawing.Point(312, 16)
		Me.T_Deceleration_1.MaxLength = 0
		Me.T_Deceleration_1.Name = "T_Deceleration_1"
		Me.T_Deceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Deceleration_1.Size = New System.Drawing.Size(40, 16)
		Me.T_Deceleration_1.TabIndex = 9
		Me.T_Deceleration_1.Text = "0.1"
		Me.T_Deceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'T_Acceleration_1
		Me.T_Acceleration_1.AcceptsReturn = True
		Me.T_Acceleration_1.AutoSize = False
		Me.T_Acceleration_1.BackColor = System.Drawing.SystemColors.Window
		Me.T_Acceleration_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Acceleration_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.T_Acceleration_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Acceleration_1.Location = New System.Drawing.Point(224, 16)
		Me.T_Acceleration_1.MaxLength = 0
		Me.T_Acceleration_1.Name = "T_Acceleration_1"
		Me.T_Acceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Acceleration_1.Size = New System.Drawing.Size(40, 16)
		Me.T_Acceleration_1.TabIndex = 8
		Me.T_Acceleration_1.Text = "0.1"
		Me.T_Acceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Maximum_Velocity_1
		Me.Maximum_Velocity_1.AcceptsReturn = True
		Me.Maximum_Velocity_1.AutoSize = False
		Me.Maximum_Velocity_1.BackColor = System.Drawing.SystemColors.Window
		Me.Maximum_Velocity_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Maximum_Velocity_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Maximum_Velocity_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Maximum_Velocity_1.Location = New System.Drawing.Point(112, 32)
		Me.Maximum_Velocity_1.MaxLength = 0
		Me.Maximum_Velocity_1.Name = "Maximum_Velocity_1"
		Me.Maximum_Velocity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maximum_Velocity_1.Size = New System.Drawing.Size(64, 16)
		Me.Maximum_Velocity_1.TabIndex = 7
		Me.Maximum_Velocity_1.Text = "1000"
		Me.Maximum_Velocity_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Start_Velocity_1
		Me.Start_Velocity_1.AcceptsReturn = True
		Me.Start_Velocity_1.AutoSize = False
		Me.Start_Velocity_1.BackColor = System.Drawing.SystemColors.Window
		Me.Start_Velocity_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Start_Velocity_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Start_Velocity_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Start_Velocity_1.Location = New System.Drawing.Point(112, 16)
		Me.Start_Velocity_1.MaxLength = 0
		Me.Start_Velocity_1.Name = "Start_Velocity_1"
		Me.Start_Velocity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Start_Velocity_1.Size = New System.Drawing.Size(64, 16)
		Me.Start_Velocity_1.TabIndex = 6
		Me.Start_Velocity_1.Text = "100"
		Me.Start_Velocity_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Label33
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(264, 16)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(48, 20)
		Me.Label33.TabIndex = 27
		Me.Label33.Text = "Tdec(s)"
		'Label34
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(176, 16)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(48, 19)
		Me.Label34.TabIndex = 26
		Me.Label34.Text = "Tacc(s)"
		'_Label25_2
		Me._Label25_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label25_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label25_2.Location = New System.Drawing.Point(8, 32)
		Me._Label25_2.Name = "_Label25_2"
		Me._Label25_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_2.Size = New System.Drawing.Size(120, 20)
		Me._Label25_2.TabIndex = 25
		Me._Label25_2.Text = "Max  Velocity(pps) :"
		'Label35
		Me.Label35.BackColor = System.Drawing.SystemColors.Control
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(8, 16)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(120, 19)
		Me.Label35.TabIndex = 24
        Me.Label35.Text = "Start Velocity(pps) :"
		'GroupBox7
		Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox7.Controls.Add(Repeat_Mode_ON_11)
		Me.GroupBox7.Controls.Add(Repeat_Mode_OFF_11)
		Me.GroupBox7.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox7.Location = New System.Drawing.Point(8, 112)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox7.Size = New System.Drawing.Size(96, 40)
		Me.GroupBox7.TabIndex = 110
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Repeat Mode"
		'Repeat_Mode_ON_11
		Me.Repeat_Mode_ON_11.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_ON_11.Checked = True
		Me.Repeat_Mode_ON_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_ON_11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_ON_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_ON_11.Location = New System.Drawing.Point(48, 16)
		Me.Repeat_Mode_ON_11.Name = "Repeat_Mode_ON_11"
		Me.Repeat_Mode_ON_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_ON_11.Size = New System.Drawing.Size(48, 15)
		Me.Repeat_Mode_ON_11.TabIndex = 38
		Me.Repeat_Mode_ON_11.TabStop = True
		Me.Repeat_Mode_ON_11.Text = "ON"
		'Repeat_Mode_OFF_11
		Me.Repeat_Mode_OFF_11.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_OFF_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_OFF_11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_OFF_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_OFF_11.Location = New System.Drawing.Point(8, 16)
		Me.Repeat_Mode_OFF_11.Name = "Repeat_Mode_OFF_11"
		Me.Repeat_Mode_OFF_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_OFF_11.Size = New System.Drawing.Size(40, 15)
		Me.Repeat_Mode_OFF_11.TabIndex = 37
		Me.Repeat_Mode_OFF_11.TabStop = True
		Me.Repeat_Mode_OFF_11.Text = "Off"
		'DBoolean2
		Me.DBoolean2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.DBoolean2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DBoolean2.Cursor = System.Windows.Forms.Cursors.Default
		Me.DBoolean2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DBoolean2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DBoolean2.Location = New System.Drawing.Point(656, 168)
		Me.DBoolean2.Name = "DBoolean2"
		Me.DBoolean2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DBoolean2.Size = New System.Drawing.Size(41, 55)
		Me.DBoolean2.TabIndex = 28
		Me.DBoolean2.TabStop = False
		'DBoolean3
		Me.DBoolean3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.DBoolean3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DBoolean3.Cursor = System.Windows.Forms.Cursors.Default
		Me.DBoolean3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DBoolean3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DBoolean3.Location = New System.Drawing.Point(16, 208)
		Me.DBoolean3.Name = "DBoolean3"
		Me.DBoolean3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DBoolean3.Size = New System.Drawing.Size(225, 20)
		Me.DBoolean3.TabIndex = 58
		Me.DBoolean3.TabStop = False
		'Close_Renamed
		Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
		Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Close_Renamed.Location = New System.Drawing.Point(656, 408)
		Me.Close_Renamed.Name = "Close_Renamed"
		Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Close_Renamed.Size = New System.Drawing.Size(96, 24)
		Me.Close_Renamed.TabIndex = 102
		Me.Close_Renamed.Text = "Close"
		Me.Close_Renamed.Visible = False
		'Save_Config
		Me.Save_Config.BackColor = System.Drawing.SystemColors.Control
		Me.Save_Config.Cursor = System.Windows.Forms.Cursors.Default
		Me.Save_Config.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Save_Config.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Save_Config.Location = New System.Drawing.Point(648, 600)
		Me.Save_Config.Name = "Save_Config"
		Me.Save_Config.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Save_Config.Size = New System.Drawing.Size(96, 24)
		Me.Save_Config.TabIndex = 101
		Me.Save_Config.Text = "Save"
		'btnClearPlots
		Me.btnClearPlots.BackColor = System.Drawing.SystemColors.Control
		Me.btnClearPlots.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnClearPlots.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnClearPlots.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnClearPlots.Location = New System.Drawing.Point(648, 560)
		Me.btnClearPlots.Name = "btnClearPlots"
		Me.btnClearPlots.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnClearPlots.Size = New System.Drawing.Size(96, 24)
		Me.btnClearPlots.TabIndex = 103
		Me.btnClearPlots.Text = "ClearPlots"
		'Button2
		Me.Button2.BackColor = System.Drawing.SystemColors.Control
		Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button2.Location = New System.Drawing.Point(648, 440)
		Me.Button2.Name = "Button2"
		Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button2.Size = New System.Drawing.Size(96, 24)
		Me.Button2.TabIndex = 107
		Me.Button2.Text = "Axis1 Reset"
		'Button1
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(648, 400)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(96, 24)
		Me.Button1.TabIndex = 108
		Me.Button1.Text = "Axis0 Reset"
		'Frame10
		Me.Frame10.BackColor = System.Drawing.SystemColors.Control
		Me.Frame10.Controls.Add(Label41)
		Me.Frame10.Controls.Add(Label43)
		Me.Frame10.Controls.Add(Label50)
		Me.Frame10.Controls.Add(Label51)
		Me.Frame10.Controls.Add(Label52)
		Me.Frame10.Controls.Add(Label53)
		Me.Frame10.Controls.Add(Label55)
		Me.Frame10.Controls.Add(Label56)
		Me.Frame10.Controls.Add(Label57)
		Me.Frame10.Controls.Add(Label58)
		Me.Frame10.Controls.Add(IO_Status_INP3)
		Me.Frame10.Controls.Add(IO_Status_ALM3)
		Me.Frame10.Controls.Add(IO_Status_SVON3)
		Me.Frame10.Controls.Add(IO_Status_RDY3)
		Me.Frame10.Controls.Add(IO_Status_MSD3)
		Me.Frame10.Controls.Add(IO_Status_ORG3)
		Me.Frame10.Controls.Add(IO_Status_EZ3)
		Me.Frame10.Controls.Add(IO_Status_PEL3)
		Me.Frame10.Controls.Add(IO_Status_MEL3)
		Me.Frame10.Controls.Add(IO_Status_PSD3)
		Me.Frame10.Controls.Add(Move_Delay_3)
		Me.Frame10.Controls.Add(Label59)
		Me.Frame10.Controls.Add(Next_Axis_3)
		Me.Frame10.Controls.Add(Next_Card_3)
		Me.Frame10.Controls.Add(GroupBox9)
		Me.Frame10.Controls.Add(Start_Velocity_3)
		Me.Frame10.Controls.Add(Maximum_Velocity_3)
		Me.Frame10.Controls.Add(T_Acceleration_3)
		Me.Frame10.Controls.Add(T_Deceleration_3)
		Me.Frame10.Controls.Add(Label65)
		Me.Frame10.Controls.Add(Label66)
		Me.Frame10.Controls.Add(Label67)
		Me.Frame10.Controls.Add(Label68)
		Me.Frame10.Controls.Add(GroupBox10)
		Me.Frame10.Controls.Add(GroupBox11)
		Me.Frame10.Controls.Add(GroupBox12)
		Me.Frame10.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame10.Location = New System.Drawing.Point(8, 200)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame10.Size = New System.Drawing.Size(368, 192)
		Me.Frame10.TabIndex = 109
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "Card 0 Axis 2"
		'Label41
		Me.Label41.BackColor = System.Drawing.SystemColors.Control
		Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label41.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label41.Location = New System.Drawing.Point(272, 168)
		Me.Label41.Name = "Label41"
		Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label41.Size = New System.Drawing.Size(24, 16)
		Me.Label41.TabIndex = 151
		Me.Label41.Text = "INP"
		'Label43
		Me.Label43.BackColor = System.Drawing.SystemColors.Control
		Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label43.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label43.Location = New System.Drawing.Point(176, 168)
		Me.Label43.Name = "Label43"
		Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label43.Size = New System.Drawing.Size(32, 16)
        Me.Label43.TabIndex = 150
		Me.Label43.Text = "ALM"
		'Label50
		Me.Label50.BackColor = System.Drawing.SystemColors.Control
		Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label50.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label50.Location = New System.Drawing.Point(208, 168)
		Me.Label50.Name = "Label50"
		Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label50.Size = New System.Drawing.Size(40, 16)
        Me.Label50.TabIndex = 149
		Me.Label50.Text = "SVON"
		'Label51
		Me.Label51.BackColor = System.Drawing.SystemColors.Control
		Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label51.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label51.Location = New System.Drawing.Point(248, 168)
		Me.Label51.Name = "Label51"
		Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label51.Size = New System.Drawing.Size(32, 16)
		Me.Label51.TabIndex = 148
		Me.Label51.Text = "RDY"
		'Label52
		Me.Label52.BackColor = System.Drawing.SystemColors.Control
		Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label52.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label52.Location = New System.Drawing.Point(88, 168)
		Me.Label52.Name = "Label52"
		Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label52.Size = New System.Drawing.Size(32, 16)
		Me.Label52.TabIndex = 147
		Me.Label52.Text = "- SD"
		'Label53
		Me.Label53.BackColor = System.Drawing.SystemColors.Control
		Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label53.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label53.Location = New System.Drawing.Point(120, 168)
		Me.Label53.Name = "Label53"
		Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label53.Size = New System.Drawing.Size(32, 16)
		Me.Label53.TabIndex = 146
		Me.Label53.Text = "ORG"
		'Label55
		Me.Label55.BackColor = System.Drawing.SystemColors.Control
		Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label55.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label55.Location = New System.Drawing.Point(152, 168)
		Me.Label55.Name = "Label55"
		Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(20, 16)
		Me.Label55.TabIndex = 145
		Me.Label55.Text = "EZ"
		'Label56
		Me.Label56.BackColor = System.Drawing.SystemColors.Control
		Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label56.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label56.Location = New System.Drawing.Point(0, 168)
		Me.Label56.Name = "Label56"
		Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label56.Size = New System.Drawing.Size(32, 16)
		Me.Label56.TabIndex = 144
		Me.Label56.Text = "+ EL"
		'Label57
		Me.Label57.BackColor = System.Drawing.SystemColors.Control
		Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label57.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label57.Location = New System.Drawing.Point(32, 168)
		Me.Label57.Name = "Label57"
		Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label57.Size = New System.Drawing.Size(32, 16)
		Me.Label57.TabIndex = 143
		Me.Label57.Text = "- EL"
		'Label58
		Me.Label58.BackColor = System.Drawing.SystemColors.Control
		Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label58.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label58.Location = New System.Drawing.Point(56, 168)
		Me.Label58.Name = "Label58"
		Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label58.Size = New System.Drawing.Size(32, 16)
		Me.Label58.TabIndex = 142
		Me.Label58.Text = "+ SD"
		'IO_Status_INP3
		Me.IO_Status_INP3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_INP3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_INP3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_INP3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_INP3.Location = New System.Drawing.Point(272, 152)
		Me.IO_Status_INP3.Name = "IO_Status_INP3"
		Me.IO_Status_INP3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_INP3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_INP3.TabIndex = 141
		Me.IO_Status_INP3.TabStop = False
		'IO_Status_ALM3
		Me.IO_Status_ALM3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ALM3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ALM3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ALM3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ALM3.Location = New System.Drawing.Point(184, 152)
		Me.IO_Status_ALM3.Name = "IO_Status_ALM3"
		Me.IO_Status_ALM3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ALM3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_ALM3.TabIndex = 140
		Me.IO_Status_ALM3.TabStop = False
		'IO_Status_SVON3
		Me.IO_Status_SVON3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_SVON3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_SVON3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_SVON3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_SVON3.Location = New System.Drawing.Point(216, 152)
		Me.IO_Status_SVON3.Name = "IO_Status_SVON3"
		Me.IO_Status_SVON3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_SVON3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_SVON3.TabIndex = 139
		Me.IO_Status_SVON3.TabStop = False
		'IO_Status_RDY3
		Me.IO_Status_RDY3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_RDY3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_RDY3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_RDY3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_RDY3.Location = New System.Drawing.Point(248, 152)
		Me.IO_Status_RDY3.Name = "IO_Status_RDY3"
		Me.IO_Status_RDY3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_RDY3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_RDY3.TabIndex = 138
		Me.IO_Status_RDY3.TabStop = False
		'IO_Status_MSD3
		Me.IO_Status_MSD3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_MSD3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_MSD3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_MSD3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_MSD3.Location = New System.Drawing.Point(96, 152)
		Me.IO_Status_MSD3.Name = "IO_Status_MSD3"
		Me.IO_Status_MSD3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_MSD3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_MSD3.TabIndex = 137
		Me.IO_Status_MSD3.TabStop = False
		'IO_Status_ORG3
		Me.IO_Status_ORG3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ORG3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ORG3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ORG3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ORG3.Location = New System.Drawing.Point(128, 152)
		Me.IO_Status_ORG3.Name = "IO_Status_ORG3"
		Me.IO_Status_ORG3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ORG3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_ORG3.TabIndex = 136
		Me.IO_Status_ORG3.TabStop = False
		'IO_Status_EZ3
		Me.IO_Status_EZ3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_EZ3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_EZ3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_EZ3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_EZ3.Location = New System.Drawing.Point(152, 152)
		Me.IO_Status_EZ3.Name = "IO_Status_EZ3"
		Me.IO_Status_EZ3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_EZ3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_EZ3.TabIndex = 135
		Me.IO_Status_EZ3.TabStop = False
		'IO_Status_PEL3
		Me.IO_Status_PEL3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_PEL3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_PEL3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_PEL3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_PEL3.Location = New System.Drawing.Point(8, 152)
		Me.IO_Status_PEL3.Name = "IO_Status_PEL3"
		Me.IO_Status_PEL3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_PEL3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_PEL3.TabIndex = 134
		Me.IO_Status_PEL3.TabStop = False
		'IO_Status_MEL3
		Me.IO_Status_MEL3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_MEL3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_MEL3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_MEL3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_MEL3.Location = New System.Drawing.Point(32, 152)
		Me.IO_Status_MEL3.Name = "IO_Status_MEL3"
		Me.IO_Status_MEL3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_MEL3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_MEL3.TabIndex = 133
		Me.IO_Status_MEL3.TabStop = False
		'IO_Status_PSD3
		Me.IO_Status_PSD3.BackColor = System.Drawing.Color.Black
		Me.IO_Status_PSD3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_PSD3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_PSD3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_PSD3.Location = New System.Drawing.Point(64, 152)
		Me.IO_Status_PSD3.Name = "IO_Status_PSD3"
		Me.IO_Status_PSD3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_PSD3.Size = New System.Drawing.Size(17, 16)
		Me.IO_Status_PSD3.TabIndex = 132
		Me.IO_Status_PSD3.TabStop = False
		'Move_Delay_3
		Me.Move_Delay_3.AcceptsReturn = True
		Me.Move_Delay_3.AutoSize = False
		Me.Move_Delay_3.BackColor = System.Drawing.SystemColors.Window
		Me.Move_Delay_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Move_Delay_3.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Move_Delay_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Move_Delay_3.Location = New System.Drawing.Point(288, 32)
		Me.Move_Delay_3.MaxLength = 0
		Me.Move_Delay_3.Name = "Move_Delay_3"
		Me.Move_Delay_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Move_Delay_3.Size = New System.Drawing.Size(65, 16)
		Me.Move_Delay_3.TabIndex = 102
		Me.Move_Delay_3.Text = "0"
		Me.Move_Delay_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'Label59
		Me.Label59.BackColor = System.Drawing.SystemColors.Control
		Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label59.Location = New System.Drawing.Point(184, 32)
		Me.Label59.Name = "Label59"
		Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(113, 19)
		Me.Label59.TabIndex = 101
        Me.Label59.Text = "Move Delay (sec) :"
		'Next_Axis_3
		Me.Next_Axis_3.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Axis_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Axis_3.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Axis_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Axis_3.Location = New System.Drawing.Point(296, 152)
		Me.Next_Axis_3.Name = "Next_Axis_3"
		Me.Next_Axis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Axis_3.Size = New System.Drawing.Size(64, 24)
		Me.Next_Axis_3.TabIndex = 73
		Me.Next_Axis_3.Text = "Next Axis"
		Me.Next_Axis_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'Next_Card_3
		Me.Next_Card_3.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Card_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Card_3.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Card_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Card_3.Location = New System.Drawing.Point(296, 120)
		Me.Next_Card_3.Name = "Next_Card_3"
		Me.Next_Card_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Card_3.Size = New System.Drawing.Size(64, 24)
		Me.Next_Card_3.TabIndex = 72
		Me.Next_Card_3.Text = "Next Card"
		Me.Next_Card_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'GroupBox9
		Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox9.Controls.Add(S_Acceleration_3)
		Me.GroupBox9.Controls.Add(S_Deceleration_3)
		Me.GroupBox9.Controls.Add(Label60)
		Me.GroupBox9.Controls.Add(Label61)
		Me.GroupBox9.Controls.Add(Label62)
	End Sub
#End Region 
End Class
