Partial Class fouraxisoperate64
    Inherits System.Windows.Forms.Form
#Region "Windows Form 设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fouraxisoperate64))
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(96, 176)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(25, 12)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "-EL"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(72, 176)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(29, 12)
        Me.Label17.TabIndex = 114
        Me.Label17.Text = "+EL"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(40, 176)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(32, 12)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "ALM"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(16, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(32, 12)
        Me.Label19.TabIndex = 112
        Me.Label19.Text = "RDY"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.grp_SVON_logic_A_1)
        Me.GroupBox5.Controls.Add(Me.grp_SVON_logic_A_0)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(184, 112)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(104, 40)
        Me.GroupBox5.TabIndex = 111
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Servo On"
        '
        'grp_SVON_logic_A_1
        '
        Me.grp_SVON_logic_A_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic_A_1.Checked = True
        Me.grp_SVON_logic_A_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SVON_logic_A_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic_A_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic_A_1.Location = New System.Drawing.Point(56, 16)
        Me.grp_SVON_logic_A_1.Name = "grp_SVON_logic_A_1"
        Me.grp_SVON_logic_A_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic_A_1.Size = New System.Drawing.Size(56, 15)
        Me.grp_SVON_logic_A_1.TabIndex = 3
        Me.grp_SVON_logic_A_1.TabStop = True
        Me.grp_SVON_logic_A_1.Text = "High"
        '
        'grp_SVON_logic_A_0
        '
        Me.grp_SVON_logic_A_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic_A_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SVON_logic_A_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic_A_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic_A_0.Location = New System.Drawing.Point(8, 16)
        Me.grp_SVON_logic_A_0.Name = "grp_SVON_logic_A_0"
        Me.grp_SVON_logic_A_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic_A_0.Size = New System.Drawing.Size(48, 15)
        Me.grp_SVON_logic_A_0.TabIndex = 2
        Me.grp_SVON_logic_A_0.TabStop = True
        Me.grp_SVON_logic_A_0.Text = "Low"
        '
        'Move_Delay_1
        '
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
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(184, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(113, 19)
        Me.Label27.TabIndex = 99
        Me.Label27.Text = "Move Delay (sec) :"
        '
        'Next_Card_1
        '
        Me.Next_Card_1.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Card_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Card_1.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Next_Card_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Card_1.Location = New System.Drawing.Point(296, 120)
        Me.Next_Card_1.Name = "Next_Card_1"
        Me.Next_Card_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Card_1.Size = New System.Drawing.Size(64, 24)
        Me.Next_Card_1.TabIndex = 97
        Me.Next_Card_1.Text = "Next Card"
        Me.Next_Card_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Vel_S_Curve_1)
        Me.GroupBox1.Controls.Add(Me.Vel_T_Curve_1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(104, 112)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(80, 40)
        Me.GroupBox1.TabIndex = 96
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vel. Profile"
        '
        'Vel_S_Curve_1
        '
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
        '
        'Vel_T_Curve_1
        '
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
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.S_Deceleration_1)
        Me.Frame11.Controls.Add(Me.S_Acceleration_1)
        Me.Frame11.Controls.Add(Me.Label2)
        Me.Frame11.Controls.Add(Me.Label3)
        Me.Frame11.Controls.Add(Me.Position1_1)
        Me.Frame11.Controls.Add(Me.Position1_2)
        Me.Frame11.Controls.Add(Me.Label38)
        Me.Frame11.Controls.Add(Me.Label39)
        Me.Frame11.Controls.Add(Me.cbo_Operation_Mode_1)
        Me.Frame11.Controls.Add(Me.Distance1)
        Me.Frame11.Controls.Add(Me.Label29)
        Me.Frame11.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame11.Location = New System.Drawing.Point(8, 48)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(352, 64)
        Me.Frame11.TabIndex = 10
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Mode"
        '
        'S_Deceleration_1
        '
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
        Me.S_Deceleration_1.TabIndex = 102
        Me.S_Deceleration_1.Text = "0.1"
        Me.S_Deceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'S_Acceleration_1
        '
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
        Me.S_Acceleration_1.TabIndex = 101
        Me.S_Acceleration_1.Text = "0.1"
        Me.S_Acceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(240, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Sdec(pps)"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(240, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(88, 19)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "Sacc(pps)"
        '
        'Position1_1
        '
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
        Me.Position1_1.TabIndex = 100
        Me.Position1_1.Text = "0"
        Me.Position1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Position1_2
        '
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
        Me.Position1_2.TabIndex = 97
        Me.Position1_2.Text = "0"
        Me.Position1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(8, 40)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(56, 16)
        Me.Label38.TabIndex = 99
        Me.Label38.Text = "Position1:"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(128, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(64, 16)
        Me.Label39.TabIndex = 98
        Me.Label39.Text = "Position2:"
        '
        'cbo_Operation_Mode_1
        '
        Me.cbo_Operation_Mode_1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode_1.Items.AddRange(New Object() {"Absolute", "Relative"})
        Me.cbo_Operation_Mode_1.Location = New System.Drawing.Point(16, 16)
        Me.cbo_Operation_Mode_1.Name = "cbo_Operation_Mode_1"
        Me.cbo_Operation_Mode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Operation_Mode_1.Size = New System.Drawing.Size(112, 20)
        Me.cbo_Operation_Mode_1.TabIndex = 12
        '
        'Distance1
        '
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
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(128, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(56, 19)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "Distance :"
        '
        'T_Deceleration_1
        '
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
        '
        'T_Acceleration_1
        '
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
        '
        'Maximum_Velocity_1
        '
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
        '
        'Start_Velocity_1
        '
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
        '
        '_Frame5_0
        '
        Me._Frame5_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame5_0.Controls.Add(Me.Repeat_Mode_ON_1)
        Me._Frame5_0.Controls.Add(Me.Repeat_Mode_OFF_1)
        Me._Frame5_0.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame5_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame5_0.Location = New System.Drawing.Point(8, 112)
        Me._Frame5_0.Name = "_Frame5_0"
        Me._Frame5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_0.Size = New System.Drawing.Size(96, 40)
        Me._Frame5_0.TabIndex = 1
        Me._Frame5_0.TabStop = False
        Me._Frame5_0.Text = "Repeat Mode"
        '
        'Repeat_Mode_ON_1
        '
        Me.Repeat_Mode_ON_1.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_ON_1.Checked = True
        Me.Repeat_Mode_ON_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_ON_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_ON_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_ON_1.Location = New System.Drawing.Point(48, 16)
        Me.Repeat_Mode_ON_1.Name = "Repeat_Mode_ON_1"
        Me.Repeat_Mode_ON_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_ON_1.Size = New System.Drawing.Size(48, 16)
        Me.Repeat_Mode_ON_1.TabIndex = 3
        Me.Repeat_Mode_ON_1.TabStop = True
        Me.Repeat_Mode_ON_1.Text = "ON"
        '
        'Repeat_Mode_OFF_1
        '
        Me.Repeat_Mode_OFF_1.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_OFF_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_OFF_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_OFF_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_OFF_1.Location = New System.Drawing.Point(8, 16)
        Me.Repeat_Mode_OFF_1.Name = "Repeat_Mode_OFF_1"
        Me.Repeat_Mode_OFF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_OFF_1.Size = New System.Drawing.Size(40, 16)
        Me.Repeat_Mode_OFF_1.TabIndex = 2
        Me.Repeat_Mode_OFF_1.TabStop = True
        Me.Repeat_Mode_OFF_1.Text = "Off"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(264, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(64, 20)
        Me.Label33.TabIndex = 27
        Me.Label33.Text = "Tdec(s)"
        '
        'Label34
        '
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
        '
        '_Label25_2
        '
        Me._Label25_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label25_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label25_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label25_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label25_2.Location = New System.Drawing.Point(8, 32)
        Me._Label25_2.Name = "_Label25_2"
        Me._Label25_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label25_2.Size = New System.Drawing.Size(144, 20)
        Me._Label25_2.TabIndex = 25
        Me._Label25_2.Text = "Max  Velocity(pps) :"
        '
        'Label35
        '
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
        '
        'Save_Config
        '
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
        '
        'btnClearPlots
        '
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
        '
        'cbo_Operation_Mode
        '
        Me.cbo_Operation_Mode.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode.Items.AddRange(New Object() {"Single Axis Position Mode"})
        Me.cbo_Operation_Mode.Location = New System.Drawing.Point(-272, 600)
        Me.cbo_Operation_Mode.Name = "cbo_Operation_Mode"
        Me.cbo_Operation_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Operation_Mode.Size = New System.Drawing.Size(312, 20)
        Me.cbo_Operation_Mode.TabIndex = 104
        Me.cbo_Operation_Mode.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(648, 400)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 105
        Me.Button1.Text = "Axis0 Reset"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(648, 440)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 106
        Me.Button2.Text = "Axis1 Reset"
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.Next_Axis_3)
        Me.Frame10.Controls.Add(Me.DBoolean9)
        Me.Frame10.Controls.Add(Me.Label5)
        Me.Frame10.Controls.Add(Me.Label42)
        Me.Frame10.Controls.Add(Me.Label43)
        Me.Frame10.Controls.Add(Me.Label44)
        Me.Frame10.Controls.Add(Me.Label45)
        Me.Frame10.Controls.Add(Me.Label46)
        Me.Frame10.Controls.Add(Me.Label47)
        Me.Frame10.Controls.Add(Me.Label48)
        Me.Frame10.Controls.Add(Me.Label49)
        Me.Frame10.Controls.Add(Me.Label50)
        Me.Frame10.Controls.Add(Me.GroupBox8)
        Me.Frame10.Controls.Add(Me.Move_Delay_3)
        Me.Frame10.Controls.Add(Me.Label51)
        Me.Frame10.Controls.Add(Me.Next_Card_3)
        Me.Frame10.Controls.Add(Me.GroupBox9)
        Me.Frame10.Controls.Add(Me.GroupBox10)
        Me.Frame10.Controls.Add(Me.T_Deceleration_3)
        Me.Frame10.Controls.Add(Me.T_Acceleration_3)
        Me.Frame10.Controls.Add(Me.Maximum_Velocity_3)
        Me.Frame10.Controls.Add(Me.Start_Velocity_3)
        Me.Frame10.Controls.Add(Me._Frame5_2)
        Me.Frame10.Controls.Add(Me.Label57)
        Me.Frame10.Controls.Add(Me.Label58)
        Me.Frame10.Controls.Add(Me.Label59)
        Me.Frame10.Controls.Add(Me.Label60)
        Me.Frame10.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame10.Location = New System.Drawing.Point(8, 200)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(368, 192)
        Me.Frame10.TabIndex = 107
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Card 0 Axis 2"
        '
        'Next_Axis_3
        '
        Me.Next_Axis_3.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Axis_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Axis_3.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Next_Axis_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Axis_3.Location = New System.Drawing.Point(296, 160)
        Me.Next_Axis_3.Name = "Next_Axis_3"
        Me.Next_Axis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis_3.Size = New System.Drawing.Size(64, 24)
        Me.Next_Axis_3.TabIndex = 126
        Me.Next_Axis_3.Text = "Next Axis"
        Me.Next_Axis_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'DBoolean9
        '
        Me.DBoolean9.ContainingControl = Me
        Me.DBoolean9.Enabled = True
        Me.DBoolean9.Location = New System.Drawing.Point(16, 152)
        Me.DBoolean9.Name = "DBoolean9"
        Me.DBoolean9.OcxState = CType(resources.GetObject("DBoolean9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean9.Size = New System.Drawing.Size(272, 20)
        Me.DBoolean9.TabIndex = 123
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(264, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(32, 12)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "INP"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(240, 176)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(24, 12)
        Me.Label42.TabIndex = 121
        Me.Label42.Text = "SD"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(208, 176)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(32, 12)
        Me.Label43.TabIndex = 119
        Me.Label43.Text = "CMP"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(184, 176)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(24, 12)
        Me.Label44.TabIndex = 118
        Me.Label44.Text = "EZ"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(152, 176)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(32, 12)
        Me.Label45.TabIndex = 117
        Me.Label45.Text = "ERC"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(120, 176)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(36, 12)
        Me.Label46.TabIndex = 116
        Me.Label46.Text = "ORG"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(96, 176)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(25, 12)
        Me.Label47.TabIndex = 115
        Me.Label47.Text = "-EL"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(72, 176)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(29, 12)
        Me.Label48.TabIndex = 114
        Me.Label48.Text = "+EL"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(40, 176)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(32, 12)
        Me.Label49.TabIndex = 113
        Me.Label49.Text = "ALM"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(16, 176)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(32, 12)
        Me.Label50.TabIndex = 112
        Me.Label50.Text = "RDY"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me.grp_SVON_logic_C_1)
        Me.GroupBox8.Controls.Add(Me.grp_SVON_logic_C_0)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(184, 112)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox8.Size = New System.Drawing.Size(104, 40)
        Me.GroupBox8.TabIndex = 111
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Servo On"
        '
        'grp_SVON_logic_C_1
        '
        Me.grp_SVON_logic_C_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic_C_1.Checked = True
        Me.grp_SVON_logic_C_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SVON_logic_C_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic_C_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic_C_1.Location = New System.Drawing.Point(56, 16)
        Me.grp_SVON_logic_C_1.Name = "grp_SVON_logic_C_1"
        Me.grp_SVON_logic_C_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic_C_1.Size = New System.Drawing.Size(56, 15)
        Me.grp_SVON_logic_C_1.TabIndex = 3
        Me.grp_SVON_logic_C_1.TabStop = True
        Me.grp_SVON_logic_C_1.Text = "High"
        '
        'grp_SVON_logic_C_0
        '
        Me.grp_SVON_logic_C_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic_C_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SVON_logic_C_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic_C_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic_C_0.Location = New System.Drawing.Point(8, 16)
        Me.grp_SVON_logic_C_0.Name = "grp_SVON_logic_C_0"
        Me.grp_SVON_logic_C_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic_C_0.Size = New System.Drawing.Size(56, 15)
        Me.grp_SVON_logic_C_0.TabIndex = 2
        Me.grp_SVON_logic_C_0.TabStop = True
        Me.grp_SVON_logic_C_0.Text = "Low"
        '
        'Move_Delay_3
        '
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
        Me.Move_Delay_3.Size = New System.Drawing.Size(64, 16)
        Me.Move_Delay_3.TabIndex = 100
        Me.Move_Delay_3.Text = "0"
        Me.Move_Delay_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(184, 32)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(113, 19)
        Me.Label51.TabIndex = 99
        Me.Label51.Text = "Move Delay (sec) :"
        '
        'Next_Card_3
        '
        Me.Next_Card_3.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Card_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Card_3.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Next_Card_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Card_3.Location = New System.Drawing.Point(296, 120)
        Me.Next_Card_3.Name = "Next_Card_3"
        Me.Next_Card_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Card_3.Size = New System.Drawing.Size(64, 24)
        Me.Next_Card_3.TabIndex = 97
        Me.Next_Card_3.Text = "Next Card"
        Me.Next_Card_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox9.Controls.Add(Me.Vel_S_Curve_3)
        Me.GroupBox9.Controls.Add(Me.Vel_T_Curve_3)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(104, 112)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox9.Size = New System.Drawing.Size(80, 40)
        Me.GroupBox9.TabIndex = 96
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Vel. Profile"
        '
        'Vel_S_Curve_3
        '
        Me.Vel_S_Curve_3.BackColor = System.Drawing.SystemColors.Control
        Me.Vel_S_Curve_3.Checked = True
        Me.Vel_S_Curve_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vel_S_Curve_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_S_Curve_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_S_Curve_3.Location = New System.Drawing.Point(40, 16)
        Me.Vel_S_Curve_3.Name = "Vel_S_Curve_3"
        Me.Vel_S_Curve_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_S_Curve_3.Size = New System.Drawing.Size(32, 15)
        Me.Vel_S_Curve_3.TabIndex = 3
        Me.Vel_S_Curve_3.TabStop = True
        Me.Vel_S_Curve_3.Text = "S"
        '
        'Vel_T_Curve_3
        '
        Me.Vel_T_Curve_3.BackColor = System.Drawing.SystemColors.Control
        Me.Vel_T_Curve_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vel_T_Curve_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_T_Curve_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_T_Curve_3.Location = New System.Drawing.Point(8, 16)
        Me.Vel_T_Curve_3.Name = "Vel_T_Curve_3"
        Me.Vel_T_Curve_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_T_Curve_3.Size = New System.Drawing.Size(40, 15)
        Me.Vel_T_Curve_3.TabIndex = 2
        Me.Vel_T_Curve_3.TabStop = True
        Me.Vel_T_Curve_3.Text = "T"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox10.Controls.Add(Me.S_Deceleration_3)
        Me.GroupBox10.Controls.Add(Me.S_Acceleration_3)
        Me.GroupBox10.Controls.Add(Me.Label52)
        Me.GroupBox10.Controls.Add(Me.Label53)
        Me.GroupBox10.Controls.Add(Me.Position3_1)
        Me.GroupBox10.Controls.Add(Me.Position3_2)
        Me.GroupBox10.Controls.Add(Me.Label54)
        Me.GroupBox10.Controls.Add(Me.Label55)
        Me.GroupBox10.Controls.Add(Me.cbo_Operation_Mode_3)
        Me.GroupBox10.Controls.Add(Me.Distance3)
        Me.GroupBox10.Controls.Add(Me.Label56)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox10.Size = New System.Drawing.Size(352, 64)
        Me.GroupBox10.TabIndex = 10
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Mode"
        '
        'S_Deceleration_3
        '
        Me.S_Deceleration_3.AcceptsReturn = True
        Me.S_Deceleration_3.AutoSize = False
        Me.S_Deceleration_3.BackColor = System.Drawing.SystemColors.Window
        Me.S_Deceleration_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S_Deceleration_3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.S_Deceleration_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S_Deceleration_3.Location = New System.Drawing.Point(304, 40)
        Me.S_Deceleration_3.MaxLength = 0
        Me.S_Deceleration_3.Name = "S_Deceleration_3"
        Me.S_Deceleration_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_Deceleration_3.Size = New System.Drawing.Size(40, 16)
        Me.S_Deceleration_3.TabIndex = 102
        Me.S_Deceleration_3.Text = "0.1"
        Me.S_Deceleration_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'S_Acceleration_3
        '
        Me.S_Acceleration_3.AcceptsReturn = True
        Me.S_Acceleration_3.AutoSize = False
        Me.S_Acceleration_3.BackColor = System.Drawing.SystemColors.Window
        Me.S_Acceleration_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S_Acceleration_3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.S_Acceleration_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S_Acceleration_3.Location = New System.Drawing.Point(304, 16)
        Me.S_Acceleration_3.MaxLength = 0
        Me.S_Acceleration_3.Name = "S_Acceleration_3"
        Me.S_Acceleration_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_Acceleration_3.Size = New System.Drawing.Size(40, 16)
        Me.S_Acceleration_3.TabIndex = 101
        Me.S_Acceleration_3.Text = "0.1"
        Me.S_Acceleration_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(240, 40)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(72, 20)
        Me.Label52.TabIndex = 104
        Me.Label52.Text = "Sdec(pps)"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region
End Class
