Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate64
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fouraxisoperate64))
        Me.Next_Axis_4.Location = New System.Drawing.Point(296, 160)
        Me.Next_Axis_4.Name = "Next_Axis_4"
        Me.Next_Axis_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis_4.Size = New System.Drawing.Size(64, 24)
        Me.Next_Axis_4.TabIndex = 127
        Me.Next_Axis_4.Text = "Next Axis"
        Me.Next_Axis_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DBoolean10.ContainingControl = Me
        Me.DBoolean10.Enabled = True
        Me.DBoolean10.Location = New System.Drawing.Point(16, 152)
        Me.DBoolean10.Name = "DBoolean10"
        Me.DBoolean10.OcxState = CType(resources.GetObject("DBoolean10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean10.Size = New System.Drawing.Size(272, 20)
        Me.DBoolean10.TabIndex = 123
        Me.Label64.BackColor = System.Drawing.SystemColors.Control
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(264, 176)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(32, 12)
        Me.Label64.TabIndex = 122
        Me.Label64.Text = "INP"
        Me.Label65.BackColor = System.Drawing.SystemColors.Control
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(240, 176)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(24, 12)
        Me.Label65.TabIndex = 121
        Me.Label65.Text = "SD"
        Me.Label66.BackColor = System.Drawing.SystemColors.Control
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label66.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(208, 176)
        Me.Label66.Name = "Label66"
        Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label66.Size = New System.Drawing.Size(32, 12)
        Me.Label66.TabIndex = 119
        Me.Label66.Text = "CMP"
        Me.Label67.BackColor = System.Drawing.SystemColors.Control
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(184, 176)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(24, 12)
        Me.Label67.TabIndex = 118
        Me.Label67.Text = "EZ"
        Me.Label68.BackColor = System.Drawing.SystemColors.Control
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(152, 176)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(32, 12)
        Me.Label68.TabIndex = 117
        Me.Label68.Text = "ERC"
        Me.Label69.BackColor = System.Drawing.SystemColors.Control
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(120, 176)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(36, 12)
        Me.Label69.TabIndex = 116
        Me.Label69.Text = "ORG"
        Me.Label70.BackColor = System.Drawing.SystemColors.Control
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(96, 176)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(25, 12)
        Me.Label70.TabIndex = 115
        Me.Label70.Text = "-EL"
        Me.Label71.BackColor = System.Drawing.SystemColors.Control
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(72, 176)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(29, 12)
        Me.Label71.TabIndex = 114
        Me.Label71.Text = "+EL"
        Me.Label72.BackColor = System.Drawing.SystemColors.Control
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(40, 176)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(32, 12)
        Me.Label72.TabIndex = 113
        Me.Label72.Text = "ALM"
        Me.Label73.BackColor = System.Drawing.SystemColors.Control
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(16, 176)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(32, 12)
        Me.Label73.TabIndex = 112
        Me.Label73.Text = "RDY"
        Me.GroupBox16.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox16.Controls.Add(Me.grp_SVON_logic_D_1)
        Me.GroupBox16.Controls.Add(Me.grp_SVON_logic_D_0)
        Me.GroupBox16.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox16.Location = New System.Drawing.Point(184, 112)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox16.Size = New System.Drawing.Size(104, 40)
        Me.GroupBox16.TabIndex = 111
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Servo On"
        Me.grp_SVON_logic_D_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic_D_1.Checked = True
        Me.grp_SVON_logic_D_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SVON_logic_D_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic_D_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic_D_1.Location = New System.Drawing.Point(56, 16)
        Me.grp_SVON_logic_D_1.Name = "grp_SVON_logic_D_1"
        Me.grp_SVON_logic_D_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic_D_1.Size = New System.Drawing.Size(56, 15)
        Me.grp_SVON_logic_D_1.TabIndex = 3
        Me.grp_SVON_logic_D_1.TabStop = True
        Me.grp_SVON_logic_D_1.Text = "High"
        Me.grp_SVON_logic_D_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic_D_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SVON_logic_D_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic_D_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic_D_0.Location = New System.Drawing.Point(8, 16)
        Me.grp_SVON_logic_D_0.Name = "grp_SVON_logic_D_0"
        Me.grp_SVON_logic_D_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic_D_0.Size = New System.Drawing.Size(56, 15)
        Me.grp_SVON_logic_D_0.TabIndex = 2
        Me.grp_SVON_logic_D_0.TabStop = True
        Me.grp_SVON_logic_D_0.Text = "Low"
        Me.Move_Delay_4.AcceptsReturn = True
        Me.Move_Delay_4.AutoSize = False
        Me.Move_Delay_4.BackColor = System.Drawing.SystemColors.Window
        Me.Move_Delay_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Move_Delay_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Move_Delay_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Move_Delay_4.Location = New System.Drawing.Point(288, 32)
        Me.Move_Delay_4.MaxLength = 0
        Me.Move_Delay_4.Name = "Move_Delay_4"
        Me.Move_Delay_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Move_Delay_4.Size = New System.Drawing.Size(64, 16)
        Me.Move_Delay_4.TabIndex = 100
        Me.Move_Delay_4.Text = "0"
        Me.Move_Delay_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label74.BackColor = System.Drawing.SystemColors.Control
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(184, 32)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(113, 19)
        Me.Label74.TabIndex = 99
        Me.Label74.Text = "Move Delay (sec) :"
        Me.Next_Card_4.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Card_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Card_4.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Next_Card_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Card_4.Location = New System.Drawing.Point(296, 120)
        Me.Next_Card_4.Name = "Next_Card_4"
        Me.Next_Card_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Card_4.Size = New System.Drawing.Size(64, 24)
        Me.Next_Card_4.TabIndex = 97
        Me.Next_Card_4.Text = "Next Card"
        Me.Next_Card_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GroupBox17.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox17.Controls.Add(Me.Vel_S_Curve_4)
        Me.GroupBox17.Controls.Add(Me.Vel_T_Curve_4)
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox17.Location = New System.Drawing.Point(104, 112)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox17.Size = New System.Drawing.Size(80, 40)
        Me.GroupBox17.TabIndex = 96
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Vel. Profile"
        Me.Vel_S_Curve_4.BackColor = System.Drawing.SystemColors.Control
        Me.Vel_S_Curve_4.Checked = True
        Me.Vel_S_Curve_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vel_S_Curve_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_S_Curve_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_S_Curve_4.Location = New System.Drawing.Point(40, 16)
        Me.Vel_S_Curve_4.Name = "Vel_S_Curve_4"
        Me.Vel_S_Curve_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_S_Curve_4.Size = New System.Drawing.Size(32, 15)
        Me.Vel_S_Curve_4.TabIndex = 3
        Me.Vel_S_Curve_4.TabStop = True
        Me.Vel_S_Curve_4.Text = "S"
        Me.Vel_T_Curve_4.BackColor = System.Drawing.SystemColors.Control
        Me.Vel_T_Curve_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vel_T_Curve_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_T_Curve_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_T_Curve_4.Location = New System.Drawing.Point(8, 16)
        Me.Vel_T_Curve_4.Name = "Vel_T_Curve_4"
        Me.Vel_T_Curve_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_T_Curve_4.Size = New System.Drawing.Size(40, 15)
        Me.Vel_T_Curve_4.TabIndex = 2
        Me.Vel_T_Curve_4.TabStop = True
        Me.Vel_T_Curve_4.Text = "T"
        Me.GroupBox18.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox18.Controls.Add(Me.S_Deceleration_4)
        Me.GroupBox18.Controls.Add(Me.S_Acceleration_4)
        Me.GroupBox18.Controls.Add(Me.Label75)
        Me.GroupBox18.Controls.Add(Me.Label76)
        Me.GroupBox18.Controls.Add(Me.Position4_1)
        Me.GroupBox18.Controls.Add(Me.Position4_2)
        Me.GroupBox18.Controls.Add(Me.Label77)
        Me.GroupBox18.Controls.Add(Me.Label78)
        Me.GroupBox18.Controls.Add(Me.cbo_Operation_Mode_4)
        Me.GroupBox18.Controls.Add(Me.Distance4)
        Me.GroupBox18.Controls.Add(Me.Label79)
        Me.GroupBox18.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox18.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox18.Size = New System.Drawing.Size(352, 64)
        Me.GroupBox18.TabIndex = 10
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Mode"
        Me.S_Deceleration_4.AcceptsReturn = True
        Me.S_Deceleration_4.AutoSize = False
        Me.S_Deceleration_4.BackColor = System.Drawing.SystemColors.Window
        Me.S_Deceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S_Deceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.S_Deceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S_Deceleration_4.Location = New System.Drawing.Point(304, 40)
        Me.S_Deceleration_4.MaxLength = 0
        Me.S_Deceleration_4.Name = "S_Deceleration_4"
        Me.S_Deceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_Deceleration_4.Size = New System.Drawing.Size(40, 16)
        Me.S_Deceleration_4.TabIndex = 102
        Me.S_Deceleration_4.Text = "0.1"
        Me.S_Deceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.S_Acceleration_4.AcceptsReturn = True
        Me.S_Acceleration_4.AutoSize = False
        Me.S_Acceleration_4.BackColor = System.Drawing.SystemColors.Window
        Me.S_Acceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S_Acceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.S_Acceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S_Acceleration_4.Location = New System.Drawing.Point(304, 16)
        Me.S_Acceleration_4.MaxLength = 0
        Me.S_Acceleration_4.Name = "S_Acceleration_4"
        Me.S_Acceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_Acceleration_4.Size = New System.Drawing.Size(40, 16)
        Me.S_Acceleration_4.TabIndex = 101
        Me.S_Acceleration_4.Text = "0.1"
        Me.S_Acceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label75.BackColor = System.Drawing.SystemColors.Control
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Location = New System.Drawing.Point(240, 40)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(72, 20)
        Me.Label75.TabIndex = 104
        Me.Label75.Text = "Sdec(pps)"
        Me.Label76.BackColor = System.Drawing.SystemColors.Control
        Me.Label76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label76.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label76.Location = New System.Drawing.Point(240, 16)
        Me.Label76.Name = "Label76"
        Me.Label76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label76.Size = New System.Drawing.Size(88, 19)
        Me.Label76.TabIndex = 103
        Me.Label76.Text = "Sacc(pps)"
        Me.Position4_1.AcceptsReturn = True
        Me.Position4_1.AutoSize = False
        Me.Position4_1.BackColor = System.Drawing.SystemColors.Window
        Me.Position4_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Position4_1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Position4_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Position4_1.Location = New System.Drawing.Point(64, 40)
        Me.Position4_1.MaxLength = 0
        Me.Position4_1.Name = "Position4_1"
        Me.Position4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Position4_1.Size = New System.Drawing.Size(64, 16)
        Me.Position4_1.TabIndex = 100
        Me.Position4_1.Text = "0"
        Me.Position4_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Position4_2.AcceptsReturn = True
        Me.Position4_2.AutoSize = False
        Me.Position4_2.BackColor = System.Drawing.SystemColors.Window
        Me.Position4_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Position4_2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Position4_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Position4_2.Location = New System.Drawing.Point(184, 40)
        Me.Position4_2.MaxLength = 0
        Me.Position4_2.Name = "Position4_2"
        Me.Position4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Position4_2.Size = New System.Drawing.Size(56, 16)
        Me.Position4_2.TabIndex = 97
        Me.Position4_2.Text = "0"
        Me.Position4_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label77.BackColor = System.Drawing.SystemColors.Control
        Me.Label77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label77.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label77.Location = New System.Drawing.Point(8, 40)
        Me.Label77.Name = "Label77"
        Me.Label77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label77.Size = New System.Drawing.Size(56, 16)
        Me.Label77.TabIndex = 99
        Me.Label77.Text = "Position1:"
        Me.Label78.BackColor = System.Drawing.SystemColors.Control
        Me.Label78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(128, 40)
        Me.Label78.Name = "Label78"
        Me.Label78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label78.Size = New System.Drawing.Size(64, 16)
        Me.Label78.TabIndex = 98
        Me.Label78.Text = "Position2:"
        Me.cbo_Operation_Mode_4.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode_4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode_4.Items.AddRange(New Object() {"Absolute", "Relative"})
        Me.cbo_Operation_Mode_4.Location = New System.Drawing.Point(16, 16)
        Me.cbo_Operation_Mode_4.Name = "cbo_Operation_Mode_4"
        Me.cbo_Operation_Mode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Operation_Mode_4.Size = New System.Drawing.Size(112, 20)
        Me.cbo_Operation_Mode_4.TabIndex = 12
        Me.Distance4.AcceptsReturn = True
        Me.Distance4.AutoSize = False
        Me.Distance4.BackColor = System.Drawing.SystemColors.Window
        Me.Distance4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Distance4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Distance4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Distance4.Location = New System.Drawing.Point(184, 16)
        Me.Distance4.MaxLength = 0
        Me.Distance4.Name = "Distance4"
        Me.Distance4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Distance4.Size = New System.Drawing.Size(56, 16)
        Me.Distance4.TabIndex = 11
        Me.Distance4.Text = "100000"
        Me.Label79.BackColor = System.Drawing.SystemColors.Control
        Me.Label79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label79.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label79.Location = New System.Drawing.Point(128, 16)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label79.Size = New System.Drawing.Size(56, 19)
        Me.Label79.TabIndex = 13
        Me.Label79.Text = "Distance :"
        Me.T_Deceleration_4.AcceptsReturn = True
        Me.T_Deceleration_4.AutoSize = False
        Me.T_Deceleration_4.BackColor = System.Drawing.SystemColors.Window
        Me.T_Deceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Deceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.T_Deceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Deceleration_4.Location = New System.Drawing.Point(312, 16)
        Me.T_Deceleration_4.MaxLength = 0
        Me.T_Deceleration_4.Name = "T_Deceleration_4"
        Me.T_Deceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Deceleration_4.Size = New System.Drawing.Size(40, 16)
        Me.T_Deceleration_4.TabIndex = 9
        Me.T_Deceleration_4.Text = "0.1"
        Me.T_Deceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Acceleration_4.AcceptsReturn = True
        Me.T_Acceleration_4.AutoSize = False
        Me.T_Acceleration_4.BackColor = System.Drawing.SystemColors.Window
        Me.T_Acceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Acceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.T_Acceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Acceleration_4.Location = New System.Drawing.Point(224, 16)
        Me.T_Acceleration_4.MaxLength = 0
        Me.T_Acceleration_4.Name = "T_Acceleration_4"
        Me.T_Acceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Acceleration_4.Size = New System.Drawing.Size(40, 16)
        Me.T_Acceleration_4.TabIndex = 8
        Me.T_Acceleration_4.Text = "0.1"
        Me.T_Acceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Maximum_Velocity_4.AcceptsReturn = True
        Me.Maximum_Velocity_4.AutoSize = False
        Me.Maximum_Velocity_4.BackColor = System.Drawing.SystemColors.Window
        Me.Maximum_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Maximum_Velocity_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Maximum_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Maximum_Velocity_4.Location = New System.Drawing.Point(112, 32)
        Me.Maximum_Velocity_4.MaxLength = 0
        Me.Maximum_Velocity_4.Name = "Maximum_Velocity_4"
        Me.Maximum_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maximum_Velocity_4.Size = New System.Drawing.Size(64, 16)
        Me.Maximum_Velocity_4.TabIndex = 7
        Me.Maximum_Velocity_4.Text = "1000"
        Me.Maximum_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Start_Velocity_4.AcceptsReturn = True
        Me.Start_Velocity_4.AutoSize = False
        Me.Start_Velocity_4.BackColor = System.Drawing.SystemColors.Window
        Me.Start_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Start_Velocity_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Start_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Start_Velocity_4.Location = New System.Drawing.Point(112, 16)
        Me.Start_Velocity_4.MaxLength = 0
        Me.Start_Velocity_4.Name = "Start_Velocity_4"
        Me.Start_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Start_Velocity_4.Size = New System.Drawing.Size(64, 16)
        Me.Start_Velocity_4.TabIndex = 6
        Me.Start_Velocity_4.Text = "100"
        Me.Start_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._Frame5_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame5_3.Controls.Add(Me.Repeat_Mode_ON_4)
        Me._Frame5_3.Controls.Add(Me.Repeat_Mode_OFF_4)
        Me._Frame5_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame5_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame5_3.Location = New System.Drawing.Point(8, 112)
        Me._Frame5_3.Name = "_Frame5_3"
        Me._Frame5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_3.Size = New System.Drawing.Size(96, 40)
        Me._Frame5_3.TabIndex = 1
        Me._Frame5_3.TabStop = False
        Me._Frame5_3.Text = "Repeat Mode"
        Me.Repeat_Mode_ON_4.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_ON_4.Checked = True
        Me.Repeat_Mode_ON_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_ON_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_ON_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_ON_4.Location = New System.Drawing.Point(48, 16)
        Me.Repeat_Mode_ON_4.Name = "Repeat_Mode_ON_4"
        Me.Repeat_Mode_ON_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_ON_4.Size = New System.Drawing.Size(48, 16)
        Me.Repeat_Mode_ON_4.TabIndex = 3
        Me.Repeat_Mode_ON_4.TabStop = True
        Me.Repeat_Mode_ON_4.Text = "ON"
        Me.Repeat_Mode_OFF_4.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_OFF_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_OFF_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_OFF_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_OFF_4.Location = New System.Drawing.Point(8, 16)
        Me.Repeat_Mode_OFF_4.Name = "Repeat_Mode_OFF_4"
        Me.Repeat_Mode_OFF_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_OFF_4.Size = New System.Drawing.Size(40, 16)
        Me.Repeat_Mode_OFF_4.TabIndex = 2
        Me.Repeat_Mode_OFF_4.TabStop = True
        Me.Repeat_Mode_OFF_4.Text = "Off"
        Me.Label80.BackColor = System.Drawing.SystemColors.Control
        Me.Label80.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label80.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(264, 16)
        Me.Label80.Name = "Label80"
        Me.Label80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label80.Size = New System.Drawing.Size(64, 20)
        Me.Label80.TabIndex = 27
        Me.Label80.Text = "Tdec(s)"
        Me.Label81.BackColor = System.Drawing.SystemColors.Control
        Me.Label81.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label81.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label81.Location = New System.Drawing.Point(176, 16)
        Me.Label81.Name = "Label81"
        Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label81.Size = New System.Drawing.Size(48, 19)
        Me.Label81.TabIndex = 26
        Me.Label81.Text = "Tacc(s)"
        Me.Label82.BackColor = System.Drawing.SystemColors.Control
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(8, 32)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(144, 20)
        Me.Label82.TabIndex = 25
        Me.Label82.Text = "Max  Velocity(pps) :"
        Me.Label83.BackColor = System.Drawing.SystemColors.Control
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label83.Location = New System.Drawing.Point(8, 16)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(120, 19)
        Me.Label83.TabIndex = 24
        Me.Label83.Text = "Start Velocity(pps) :"
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(648, 480)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(96, 24)
        Me.Button3.TabIndex = 110
        Me.Button3.Text = "Axis2 Reset"
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Location = New System.Drawing.Point(648, 520)
        Me.Button4.Name = "Button4"
        Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button4.Size = New System.Drawing.Size(96, 24)
        Me.Button4.TabIndex = 111
        Me.Button4.Text = "Axis3 Reset"
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.AutoScroll = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(754, 626)
		Me.ControlBox = false
		Me.Controls.Add(Me.Button4)
		Me.Controls.Add(Me.Button3)
		Me.Controls.Add(Me.Frame12)
		Me.Controls.Add(Me.Frame8)
		Me.Controls.Add(Me.Frame10)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.btnClearPlots)
		Me.Controls.Add(Me.Save_Config)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame6)
		Me.Controls.Add(Me.cbo_Operation_Mode)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(260, 0)
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "fouraxisoperate64"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "8164 Four-Axis Operation"
		Me.Frame3.ResumeLayout(false)
		Me.Frame5.ResumeLayout(false)
		Me.Frame4.ResumeLayout(false)
		CType(Me.DChart1,System.ComponentModel.ISupportInitialize).EndInit
		Me.Frame9.ResumeLayout(false)
		Me.Frame2.ResumeLayout(false)
		Me.Frame6.ResumeLayout(false)
		CType(Me.DBoolean5,System.ComponentModel.ISupportInitialize).EndInit
		Me.GroupBox5.ResumeLayout(false)
		Me.GroupBox1.ResumeLayout(false)
		Me.Frame11.ResumeLayout(false)
		Me._Frame5_0.ResumeLayout(false)
		Me.Frame10.ResumeLayout(false)
		CType(Me.DBoolean9,System.ComponentModel.ISupportInitialize).EndInit
		Me.GroupBox8.ResumeLayout(false)
		Me.GroupBox9.ResumeLayout(false)
		Me.GroupBox10.ResumeLayout(false)
		Me._Frame5_2.ResumeLayout(false)
		Me.Frame8.ResumeLayout(false)
		CType(Me.DBoolean8,System.ComponentModel.ISupportInitialize).EndInit
		Me.GroupBox6.ResumeLayout(false)
		Me.GroupBox2.ResumeLayout(false)
		Me.Frame1.ResumeLayout(false)
		Me._Frame5_1.ResumeLayout(false)
		Me.Frame12.ResumeLayout(false)
		CType(Me.DBoolean10,System.ComponentModel.ISupportInitialize).EndInit
		Me.GroupBox16.ResumeLayout(false)
		Me.GroupBox17.ResumeLayout(false)
		Me.GroupBox18.ResumeLayout(false)
		Me._Frame5_3.ResumeLayout(false)
		Me.ResumeLayout(false)
	End Sub
#End Region 
End Class
