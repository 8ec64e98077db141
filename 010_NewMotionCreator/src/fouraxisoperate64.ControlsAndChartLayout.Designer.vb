Partial Friend Class fouraxisoperate64
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fouraxisoperate64))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Label92 = New System.Windows.Forms.Label
		Me.Label93 = New System.Windows.Forms.Label
		Me.Label94 = New System.Windows.Forms.Label
		Me.Label95 = New System.Windows.Forms.Label
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.Label88 = New System.Windows.Forms.Label
		Me.Label89 = New System.Windows.Forms.Label
		Me.Show_Vel_4 = New System.Windows.Forms.TextBox
		Me.Command_Position_4 = New System.Windows.Forms.TextBox
		Me.cmd_GO_DOWN_4 = New System.Windows.Forms.Button
		Me.cmd_STOP_4 = New System.Windows.Forms.Button
		Me.cmd_GO_UP_4 = New System.Windows.Forms.Button
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.Label86 = New System.Windows.Forms.Label
		Me.Label87 = New System.Windows.Forms.Label
		Me.Show_Vel_3 = New System.Windows.Forms.TextBox
		Me.Command_Position_3 = New System.Windows.Forms.TextBox
		Me.cmd_GO_DOWN_3 = New System.Windows.Forms.Button
		Me.cmd_STOP_3 = New System.Windows.Forms.Button
		Me.cmd_GO_UP_3 = New System.Windows.Forms.Button
		Me.DChart1 = New AxDBGRAPHLib.AxDChart
		Me.Frame9 = New System.Windows.Forms.GroupBox
		Me.Label85 = New System.Windows.Forms.Label
		Me.Label84 = New System.Windows.Forms.Label
		Me.Show_Vel_1 = New System.Windows.Forms.TextBox
		Me.Command_Position_1 = New System.Windows.Forms.TextBox
		Me.cmd_GO_DOWN_1 = New System.Windows.Forms.Button
		Me.cmd_STOP_1 = New System.Windows.Forms.Button
		Me.cmd_GO_UP_1 = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Label91 = New System.Windows.Forms.Label
		Me.Label90 = New System.Windows.Forms.Label
		Me.Show_Vel_2 = New System.Windows.Forms.TextBox
		Me.Command_Position_2 = New System.Windows.Forms.TextBox
		Me.cmd_GO_UP_2 = New System.Windows.Forms.Button
		Me.cmd_STOP_2 = New System.Windows.Forms.Button
		Me.cmd_GO_DOWN_2 = New System.Windows.Forms.Button
		Me.Line2 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Close_Renamed = New System.Windows.Forms.Button
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.Next_Axis_1 = New System.Windows.Forms.Button
		Me.DBoolean5 = New AxADUILib.AxDBoolean
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_A_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_A_0 = New System.Windows.Forms.RadioButton
		Me.Move_Delay_1 = New System.Windows.Forms.TextBox
		Me.Label27 = New System.Windows.Forms.Label
		Me.Next_Card_1 = New System.Windows.Forms.Button
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_1 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_1 = New System.Windows.Forms.RadioButton
		Me.Frame11 = New System.Windows.Forms.GroupBox
		Me.S_Deceleration_1 = New System.Windows.Forms.TextBox
		Me.S_Acceleration_1 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Position1_1 = New System.Windows.Forms.TextBox
		Me.Position1_2 = New System.Windows.Forms.TextBox
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label39 = New System.Windows.Forms.Label
		Me.cbo_Operation_Mode_1 = New System.Windows.Forms.ComboBox
		Me.Distance1 = New System.Windows.Forms.TextBox
		Me.Label29 = New System.Windows.Forms.Label
		Me.T_Deceleration_1 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_1 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_1 = New System.Windows.Forms.TextBox
		Me.Start_Velocity_1 = New System.Windows.Forms.TextBox
		Me._Frame5_0 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_1 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_1 = New System.Windows.Forms.RadioButton
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me._Label25_2 = New System.Windows.Forms.Label
		Me.Label35 = New System.Windows.Forms.Label
		Me.Save_Config = New System.Windows.Forms.Button
		Me.btnClearPlots = New System.Windows.Forms.Button
		Me.cbo_Operation_Mode = New System.Windows.Forms.ComboBox
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.Frame10 = New System.Windows.Forms.GroupBox
		Me.Next_Axis_3 = New System.Windows.Forms.Button
		Me.DBoolean9 = New AxADUILib.AxDBoolean
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label42 = New System.Windows.Forms.Label
		Me.Label43 = New System.Windows.Forms.Label
		Me.Label44 = New System.Windows.Forms.Label
		Me.Label45 = New System.Windows.Forms.Label
		Me.Label46 = New System.Windows.Forms.Label
		Me.Label47 = New System.Windows.Forms.Label
		Me.Label48 = New System.Windows.Forms.Label
		Me.Label49 = New System.Windows.Forms.Label
		Me.Label50 = New System.Windows.Forms.Label
		Me.GroupBox8 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_C_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_C_0 = New System.Windows.Forms.RadioButton
		Me.Move_Delay_3 = New System.Windows.Forms.TextBox
		Me.Label51 = New System.Windows.Forms.Label
		Me.Next_Card_3 = New System.Windows.Forms.Button
		Me.GroupBox9 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_3 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_3 = New System.Windows.Forms.RadioButton
		Me.GroupBox10 = New System.Windows.Forms.GroupBox
		Me.S_Deceleration_3 = New System.Windows.Forms.TextBox
		Me.S_Acceleration_3 = New System.Windows.Forms.TextBox
		Me.Label52 = New System.Windows.Forms.Label
		Me.Label53 = New System.Windows.Forms.Label
		Me.Position3_1 = New System.Windows.Forms.TextBox
		Me.Position3_2 = New System.Windows.Forms.TextBox
		Me.Label54 = New System.Windows.Forms.Label
		Me.Label55 = New System.Windows.Forms.Label
		Me.cbo_Operation_Mode_3 = New System.Windows.Forms.ComboBox
		Me.Distance3 = New System.Windows.Forms.TextBox
		Me.Label56 = New System.Windows.Forms.Label
		Me.T_Deceleration_3 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_3 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_3 = New System.Windows.Forms.TextBox
		Me.Start_Velocity_3 = New System.Windows.Forms.TextBox
		Me._Frame5_2 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_3 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_3 = New System.Windows.Forms.RadioButton
		Me.Label57 = New System.Windows.Forms.Label
		Me.Label58 = New System.Windows.Forms.Label
		Me.Label59 = New System.Windows.Forms.Label
		Me.Label60 = New System.Windows.Forms.Label
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.Next_Axis_2 = New System.Windows.Forms.Button
		Me.DBoolean8 = New AxADUILib.AxDBoolean
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_B_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_B_0 = New System.Windows.Forms.RadioButton
		Me.Move_Delay_2 = New System.Windows.Forms.TextBox
		Me.Label30 = New System.Windows.Forms.Label
		Me.Next_Card_2 = New System.Windows.Forms.Button
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_2 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_2 = New System.Windows.Forms.RadioButton
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.S_Deceleration_2 = New System.Windows.Forms.TextBox
		Me.S_Acceleration_2 = New System.Windows.Forms.TextBox
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Position2_1 = New System.Windows.Forms.TextBox
		Me.Position2_2 = New System.Windows.Forms.TextBox
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.cbo_Operation_Mode_2 = New System.Windows.Forms.ComboBox
		Me.Distance2 = New System.Windows.Forms.TextBox
		Me.Label40 = New System.Windows.Forms.Label
		Me.T_Deceleration_2 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_2 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_2 = New System.Windows.Forms.TextBox
		Me.Start_Velocity_2 = New System.Windows.Forms.TextBox
		Me._Frame5_1 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_2 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_2 = New System.Windows.Forms.RadioButton
		Me.Label41 = New System.Windows.Forms.Label
		Me.Label61 = New System.Windows.Forms.Label
		Me.Label62 = New System.Windows.Forms.Label
		Me.Label63 = New System.Windows.Forms.Label
		Me.Frame12 = New System.Windows.Forms.GroupBox
		Me.Next_Axis_4 = New System.Windows.Forms.Button
		Me.DBoolean10 = New AxADUILib.AxDBoolean
		Me.Label64 = New System.Windows.Forms.Label
		Me.Label65 = New System.Windows.Forms.Label
		Me.Label66 = New System.Windows.Forms.Label
		Me.Label67 = New System.Windows.Forms.Label
		Me.Label68 = New System.Windows.Forms.Label
		Me.Label69 = New System.Windows.Forms.Label
		Me.Label70 = New System.Windows.Forms.Label
		Me.Label71 = New System.Windows.Forms.Label
		Me.Label72 = New System.Windows.Forms.Label
		Me.Label73 = New System.Windows.Forms.Label
		Me.GroupBox16 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_D_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_D_0 = New System.Windows.Forms.RadioButton
		Me.Move_Delay_4 = New System.Windows.Forms.TextBox
		Me.Label74 = New System.Windows.Forms.Label
		Me.Next_Card_4 = New System.Windows.Forms.Button
		Me.GroupBox17 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_4 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_4 = New System.Windows.Forms.RadioButton
		Me.GroupBox18 = New System.Windows.Forms.GroupBox
		Me.S_Deceleration_4 = New System.Windows.Forms.TextBox
		Me.S_Acceleration_4 = New System.Windows.Forms.TextBox
		Me.Label75 = New System.Windows.Forms.Label
		Me.Label76 = New System.Windows.Forms.Label
		Me.Position4_1 = New System.Windows.Forms.TextBox
		Me.Position4_2 = New System.Windows.Forms.TextBox
		Me.Label77 = New System.Windows.Forms.Label
		Me.Label78 = New System.Windows.Forms.Label
		Me.cbo_Operation_Mode_4 = New System.Windows.Forms.ComboBox
		Me.Distance4 = New System.Windows.Forms.TextBox
		Me.Label79 = New System.Windows.Forms.Label
		Me.T_Deceleration_4 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_4 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_4 = New System.Windows.Forms.TextBox
		Me.Start_Velocity_4 = New System.Windows.Forms.TextBox
		Me._Frame5_3 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_4 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_4 = New System.Windows.Forms.RadioButton
		Me.Label80 = New System.Windows.Forms.Label
		Me.Label81 = New System.Windows.Forms.Label
		Me.Label82 = New System.Windows.Forms.Label
		Me.Label83 = New System.Windows.Forms.Label
		Me.Button3 = New System.Windows.Forms.Button
		Me.Button4 = New System.Windows.Forms.Button
		Me.Frame3.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		CType(Me.DChart1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame9.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame6.SuspendLayout()
		CType(Me.DBoolean5, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me._Frame5_0.SuspendLayout()
		Me.Frame10.SuspendLayout()
		CType(Me.DBoolean9, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox8.SuspendLayout()
		Me.GroupBox9.SuspendLayout()
		Me.GroupBox10.SuspendLayout()
		Me._Frame5_2.SuspendLayout()
		Me.Frame8.SuspendLayout()
		CType(Me.DBoolean8, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox6.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me._Frame5_1.SuspendLayout()
		Me.Frame12.SuspendLayout()
		CType(Me.DBoolean10, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox16.SuspendLayout()
		Me.GroupBox17.SuspendLayout()
		Me.GroupBox18.SuspendLayout()
		Me._Frame5_3.SuspendLayout()
		Me.SuspendLayout()
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Label92)
		Me.Frame3.Controls.Add(Me.Label93)
		Me.Frame3.Controls.Add(Me.Label94)
		Me.Frame3.Controls.Add(Me.Label95)
		Me.Frame3.Controls.Add(Me.Frame5)
		Me.Frame3.Controls.Add(Me.Frame4)
		Me.Frame3.Controls.Add(Me.DChart1)
		Me.Frame3.Controls.Add(Me.Frame9)
		Me.Frame3.Controls.Add(Me.Frame2)
		Me.Frame3.Controls.Add(Me.Line2)
		Me.Frame3.Controls.Add(Me.Line1)
		Me.Frame3.Controls.Add(Me.Label21)
		Me.Frame3.Controls.Add(Me.Label20)
		Me.Frame3.Controls.Add(Me.Label7)
		Me.Frame3.Controls.Add(Me.Label6)
		Me.Frame3.Controls.Add(Me.Close_Renamed)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame3.Location = New System.Drawing.Point(16, 392)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(625, 232)
		Me.Frame3.TabIndex = 60
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Operate"
		'
		'Label92
		'
		Me.Label92.BackColor = System.Drawing.Color.DarkOrange
		Me.Label92.Location = New System.Drawing.Point(328, 40)
		Me.Label92.Name = "Label92"
		Me.Label92.Size = New System.Drawing.Size(32, 1)
		Me.Label92.TabIndex = 95
		'
		'Label93
		'
		Me.Label93.BackColor = System.Drawing.Color.Lime
		Me.Label93.Location = New System.Drawing.Point(248, 40)
		Me.Label93.Name = "Label93"
		Me.Label93.Size = New System.Drawing.Size(32, 1)
		Me.Label93.TabIndex = 96
		'
		'Label94
		'
		Me.Label94.BackColor = System.Drawing.SystemColors.Control
		Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label94.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label94.Location = New System.Drawing.Point(208, 32)
		Me.Label94.Name = "Label94"
		Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label94.Size = New System.Drawing.Size(41, 16)
		Me.Label94.TabIndex = 94
		Me.Label94.Text = "Axis 2 :"
		'
		'Label95
		'
		Me.Label95.BackColor = System.Drawing.SystemColors.Control
		Me.Label95.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label95.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label95.Location = New System.Drawing.Point(288, 32)
		Me.Label95.Name = "Label95"
		Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label95.Size = New System.Drawing.Size(41, 16)
		Me.Label95.TabIndex = 93
		Me.Label95.Text = "Axis 3 :"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.Label88)
		Me.Frame5.Controls.Add(Me.Label89)
		Me.Frame5.Controls.Add(Me.Show_Vel_4)
		Me.Frame5.Controls.Add(Me.Command_Position_4)
		Me.Frame5.Controls.Add(Me.cmd_GO_DOWN_4)
		Me.Frame5.Controls.Add(Me.cmd_STOP_4)
		Me.Frame5.Controls.Add(Me.cmd_GO_UP_4)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame5.Location = New System.Drawing.Point(368, 176)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(249, 56)
		Me.Frame5.TabIndex = 92
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Axis 3"
		'
		'Label88
		'
		Me.Label88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label88.ForeColor = System.Drawing.Color.Black
		Me.Label88.Location = New System.Drawing.Point(136, 16)
		Me.Label88.Name = "Label88"
		Me.Label88.Size = New System.Drawing.Size(24, 12)
		Me.Label88.TabIndex = 85
		Me.Label88.Text = "Vel"
		'
		'Label89
		'
		Me.Label89.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label89.ForeColor = System.Drawing.Color.Black
		Me.Label89.Location = New System.Drawing.Point(24, 16)
		Me.Label89.Name = "Label89"
		Me.Label89.Size = New System.Drawing.Size(32, 12)
		Me.Label89.TabIndex = 84
		Me.Label89.Text = "Pos"
		'
		'Show_Vel_4
		'
		Me.Show_Vel_4.AcceptsReturn = True
		Me.Show_Vel_4.AutoSize = False
		Me.Show_Vel_4.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_4.Enabled = False
		Me.Show_Vel_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_4.Location = New System.Drawing.Point(160, 16)
		Me.Show_Vel_4.MaxLength = 0
		Me.Show_Vel_4.Name = "Show_Vel_4"
		Me.Show_Vel_4.ReadOnly = True
		Me.Show_Vel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_4.Size = New System.Drawing.Size(72, 16)
		Me.Show_Vel_4.TabIndex = 83
		Me.Show_Vel_4.Text = ""
		'
		'Command_Position_4
		'
		Me.Command_Position_4.AcceptsReturn = True
		Me.Command_Position_4.AutoSize = False
		Me.Command_Position_4.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_4.Enabled = False
		Me.Command_Position_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_4.Location = New System.Drawing.Point(56, 16)
		Me.Command_Position_4.MaxLength = 0
		Me.Command_Position_4.Name = "Command_Position_4"
		Me.Command_Position_4.ReadOnly = True
		Me.Command_Position_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_4.Size = New System.Drawing.Size(72, 16)
		Me.Command_Position_4.TabIndex = 82
		Me.Command_Position_4.Text = ""
		'
		'cmd_GO_DOWN_4
		'
		Me.cmd_GO_DOWN_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_DOWN_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_DOWN_4.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_DOWN_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_4.Location = New System.Drawing.Point(176, 32)
		Me.cmd_GO_DOWN_4.Name = "cmd_GO_DOWN_4"
		Me.cmd_GO_DOWN_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_4.Size = New System.Drawing.Size(64, 20)
		Me.cmd_GO_DOWN_4.TabIndex = 77
		Me.cmd_GO_DOWN_4.Text = "-  >>"
		'
		'cmd_STOP_4
		'
		Me.cmd_STOP_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_4.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_4.Location = New System.Drawing.Point(96, 32)
		Me.cmd_STOP_4.Name = "cmd_STOP_4"
		Me.cmd_STOP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_4.Size = New System.Drawing.Size(64, 20)
		Me.cmd_STOP_4.TabIndex = 76
		Me.cmd_STOP_4.Text = "STOP"
		'
		'cmd_GO_UP_4
		'
		Me.cmd_GO_UP_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_UP_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_UP_4.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_UP_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_4.Location = New System.Drawing.Point(8, 32)
		Me.cmd_GO_UP_4.Name = "cmd_GO_UP_4"
		Me.cmd_GO_UP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_4.Size = New System.Drawing.Size(64, 20)
		Me.cmd_GO_UP_4.TabIndex = 75
		Me.cmd_GO_UP_4.Text = "<<  +"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.Label86)
		Me.Frame4.Controls.Add(Me.Label87)
		Me.Frame4.Controls.Add(Me.Show_Vel_3)
		Me.Frame4.Controls.Add(Me.Command_Position_3)
		Me.Frame4.Controls.Add(Me.cmd_GO_DOWN_3)
		Me.Frame4.Controls.Add(Me.cmd_STOP_3)
		Me.Frame4.Controls.Add(Me.cmd_GO_UP_3)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame4.Location = New System.Drawing.Point(368, 120)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(249, 56)
		Me.Frame4.TabIndex = 91
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Axis 2"
		'
		'Label86
		'
		Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label86.ForeColor = System.Drawing.Color.Black
		Me.Label86.Location = New System.Drawing.Point(136, 16)
		Me.Label86.Name = "Label86"
		Me.Label86.Size = New System.Drawing.Size(24, 12)
		Me.Label86.TabIndex = 85
		Me.Label86.Text = "Vel"
		'
		'Label87
		'
		Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label87.ForeColor = System.Drawing.Color.Black
		Me.Label87.Location = New System.Drawing.Point(24, 16)
		Me.Label87.Name = "Label87"
		Me.Label87.Size = New System.Drawing.Size(32, 12)
		Me.Label87.TabIndex = 84
		Me.Label87.Text = "Pos"
		'
		'Show_Vel_3
		'
		Me.Show_Vel_3.AcceptsReturn = True
		Me.Show_Vel_3.AutoSize = False
		Me.Show_Vel_3.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_3.Enabled = False
		Me.Show_Vel_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_3.Location = New System.Drawing.Point(160, 16)
		Me.Show_Vel_3.MaxLength = 0
		Me.Show_Vel_3.Name = "Show_Vel_3"
		Me.Show_Vel_3.ReadOnly = True
		Me.Show_Vel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_3.Size = New System.Drawing.Size(72, 16)
		Me.Show_Vel_3.TabIndex = 83
		Me.Show_Vel_3.Text = ""
		'
		'Command_Position_3
		'
		Me.Command_Position_3.AcceptsReturn = True
		Me.Command_Position_3.AutoSize = False
		Me.Command_Position_3.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_3.Enabled = False
		Me.Command_Position_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_3.Location = New System.Drawing.Point(56, 16)
		Me.Command_Position_3.MaxLength = 0
		Me.Command_Position_3.Name = "Command_Position_3"
		Me.Command_Position_3.ReadOnly = True
		Me.Command_Position_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_3.Size = New System.Drawing.Size(72, 16)
		Me.Command_Position_3.TabIndex = 82
		Me.Command_Position_3.Text = ""
		'
		'cmd_GO_DOWN_3
		'
		Me.cmd_GO_DOWN_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_DOWN_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_DOWN_3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_DOWN_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_3.Location = New System.Drawing.Point(176, 32)
		Me.cmd_GO_DOWN_3.Name = "cmd_GO_DOWN_3"
		Me.cmd_GO_DOWN_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_3.Size = New System.Drawing.Size(64, 20)
		Me.cmd_GO_DOWN_3.TabIndex = 77
		Me.cmd_GO_DOWN_3.Text = "-  >>"
		'
		'cmd_STOP_3
		'
		Me.cmd_STOP_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_3.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_3.Location = New System.Drawing.Point(96, 32)
		Me.cmd_STOP_3.Name = "cmd_STOP_3"
		Me.cmd_STOP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_3.Size = New System.Drawing.Size(64, 20)
		Me.cmd_STOP_3.TabIndex = 76
		Me.cmd_STOP_3.Text = "STOP"
		'
		'cmd_GO_UP_3
		'
		Me.cmd_GO_UP_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_UP_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_UP_3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_UP_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_3.Location = New System.Drawing.Point(8, 32)
		Me.cmd_GO_UP_3.Name = "cmd_GO_UP_3"
		Me.cmd_GO_UP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_3.Size = New System.Drawing.Size(64, 20)
		Me.cmd_GO_UP_3.TabIndex = 75
		Me.cmd_GO_UP_3.Text = "<<  +"
		'
		'DChart1
		'
		Me.DChart1.ContainingControl = Me
		Me.DChart1.Enabled = True
		Me.DChart1.Location = New System.Drawing.Point(8, 48)
		Me.DChart1.Name = "DChart1"
		Me.DChart1.OcxState = CType(resources.GetObject("DChart1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DChart1.Size = New System.Drawing.Size(352, 176)
		Me.DChart1.TabIndex = 90
		'
		'Frame9
		'
		Me.Frame9.BackColor = System.Drawing.SystemColors.Control
		Me.Frame9.Controls.Add(Me.Label85)
		Me.Frame9.Controls.Add(Me.Label84)
		Me.Frame9.Controls.Add(Me.Show_Vel_1)
		Me.Frame9.Controls.Add(Me.Command_Position_1)
		Me.Frame9.Controls.Add(Me.cmd_GO_DOWN_1)
		Me.Frame9.Controls.Add(Me.cmd_STOP_1)
		Me.Frame9.Controls.Add(Me.cmd_GO_UP_1)
		Me.Frame9.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame9.Location = New System.Drawing.Point(368, 8)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame9.Size = New System.Drawing.Size(249, 56)
		Me.Frame9.TabIndex = 74
		Me.Frame9.TabStop = False
		Me.Frame9.Text = "Axis 0"
		'
		'Label85
		'
		Me.Label85.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label85.ForeColor = System.Drawing.Color.Black
		Me.Label85.Location = New System.Drawing.Point(136, 16)
		Me.Label85.Name = "Label85"
		Me.Label85.Size = New System.Drawing.Size(24, 12)
		Me.Label85.TabIndex = 85
		Me.Label85.Text = "Vel"
		'
		'Label84
		'
		Me.Label84.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label84.ForeColor = System.Drawing.Color.Black
		Me.Label84.Location = New System.Drawing.Point(24, 16)
		Me.Label84.Name = "Label84"
		Me.Label84.Size = New System.Drawing.Size(32, 12)
		Me.Label84.TabIndex = 84
		Me.Label84.Text = "Pos"
		'
		'Show_Vel_1
		'
		Me.Show_Vel_1.AcceptsReturn = True
		Me.Show_Vel_1.AutoSize = False
		Me.Show_Vel_1.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_1.Enabled = False
		Me.Show_Vel_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_1.Location = New System.Drawing.Point(160, 16)
		Me.Show_Vel_1.MaxLength = 0
		Me.Show_Vel_1.Name = "Show_Vel_1"
		Me.Show_Vel_1.ReadOnly = True
		Me.Show_Vel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_1.Size = New System.Drawing.Size(72, 16)
		Me.Show_Vel_1.TabIndex = 83
		Me.Show_Vel_1.Text = ""
		'
		'Command_Position_1
		'
		Me.Command_Position_1.AcceptsReturn = True
		Me.Command_Position_1.AutoSize = False
		Me.Command_Position_1.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_1.Enabled = False
		Me.Command_Position_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_1.Location = New System.Drawing.Point(56, 16)
		Me.Command_Position_1.MaxLength = 0
		Me.Command_Position_1.Name = "Command_Position_1"
		Me.Command_Position_1.ReadOnly = True
		Me.Command_Position_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_1.Size = New System.Drawing.Size(72, 16)
		Me.Command_Position_1.TabIndex = 82
		Me.Command_Position_1.Text = ""
		'
		'cmd_GO_DOWN_1
		'
		Me.cmd_GO_DOWN_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_DOWN_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_DOWN_1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_DOWN_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_1.Location = New System.Drawing.Point(176, 32)
		Me.cmd_GO_DOWN_1.Name = "cmd_GO_DOWN_1"
		Me.cmd_GO_DOWN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_1.Size = New System.Drawing.Size(64, 20)
		Me.cmd_GO_DOWN_1.TabIndex = 77
		Me.cmd_GO_DOWN_1.Text = "-  >>"
		'
		'cmd_STOP_1
		'
		Me.cmd_STOP_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_1.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_1.Location = New System.Drawing.Point(96, 32)
		Me.cmd_STOP_1.Name = "cmd_STOP_1"
		Me.cmd_STOP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_1.Size = New System.Drawing.Size(64, 20)
		Me.cmd_STOP_1.TabIndex = 76
		Me.cmd_STOP_1.Text = "STOP"
		'
		'cmd_GO_UP_1
		'
		Me.cmd_GO_UP_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_UP_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_UP_1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_UP_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_1.Location = New System.Drawing.Point(8, 32)
		Me.cmd_GO_UP_1.Name = "cmd_GO_UP_1"
		Me.cmd_GO_UP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_1.Size = New System.Drawing.Size(64, 20)
		Me.cmd_GO_UP_1.TabIndex = 75
		Me.cmd_GO_UP_1.Text = "<<  +"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.Label91)
		Me.Frame2.Controls.Add(Me.Label90)
		Me.Frame2.Controls.Add(Me.Show_Vel_2)
		Me.Frame2.Controls.Add(Me.Command_Position_2)
		Me.Frame2.Controls.Add(Me.cmd_GO_UP_2)
		Me.Frame2.Controls.Add(Me.cmd_STOP_2)
		Me.Frame2.Controls.Add(Me.cmd_GO_DOWN_2)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame2.Location = New System.Drawing.Point(368, 64)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(249, 56)
		Me.Frame2.TabIndex = 65
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Axis 1"
		'
		'Label91
		'
		Me.Label91.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label91.ForeColor = System.Drawing.Color.Black
		Me.Label91.Location = New System.Drawing.Point(136, 16)
		Me.Label91.Name = "Label91"
		Me.Label91.Size = New System.Drawing.Size(24, 12)
		Me.Label91.TabIndex = 86
		Me.Label91.Text = "Vel"
		'
		'Label90
		'
		Me.Label90.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label90.ForeColor = System.Drawing.Color.Black
		Me.Label90.Location = New System.Drawing.Point(24, 16)
		Me.Label90.Name = "Label90"
		Me.Label90.Size = New System.Drawing.Size(32, 12)
		Me.Label90.TabIndex = 85
		Me.Label90.Text = "Pos"
		'
		'Show_Vel_2
		'
		Me.Show_Vel_2.AcceptsReturn = True
		Me.Show_Vel_2.AutoSize = False
		Me.Show_Vel_2.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_2.Enabled = False
		Me.Show_Vel_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_2.Location = New System.Drawing.Point(160, 16)
		Me.Show_Vel_2.MaxLength = 0
		Me.Show_Vel_2.Name = "Show_Vel_2"
		Me.Show_Vel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_2.Size = New System.Drawing.Size(72, 16)
		Me.Show_Vel_2.TabIndex = 84
		Me.Show_Vel_2.Text = ""
		'
		'Command_Position_2
		'
		Me.Command_Position_2.AcceptsReturn = True
		Me.Command_Position_2.AutoSize = False
		Me.Command_Position_2.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_2.Enabled = False
		Me.Command_Position_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_2.Location = New System.Drawing.Point(56, 16)
		Me.Command_Position_2.MaxLength = 0
		Me.Command_Position_2.Name = "Command_Position_2"
		Me.Command_Position_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_2.Size = New System.Drawing.Size(72, 16)
		Me.Command_Position_2.TabIndex = 83
		Me.Command_Position_2.Text = ""
		'
		'cmd_GO_UP_2
		'
		Me.cmd_GO_UP_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_UP_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_UP_2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_UP_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_2.Location = New System.Drawing.Point(8, 32)
		Me.cmd_GO_UP_2.Name = "cmd_GO_UP_2"
		Me.cmd_GO_UP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_2.Size = New System.Drawing.Size(64, 20)
		Me.cmd_GO_UP_2.TabIndex = 68
		Me.cmd_GO_UP_2.Text = "<<  +"
		'
		'cmd_STOP_2
		'
		Me.cmd_STOP_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_2.Location = New System.Drawing.Point(96, 32)
		Me.cmd_STOP_2.Name = "cmd_STOP_2"
		Me.cmd_STOP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_2.Size = New System.Drawing.Size(64, 20)
		Me.cmd_STOP_2.TabIndex = 67
		Me.cmd_STOP_2.Text = "STOP"
		'
		'cmd_GO_DOWN_2
		'
		Me.cmd_GO_DOWN_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_DOWN_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_DOWN_2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_DOWN_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_2.Location = New System.Drawing.Point(176, 32)
		Me.cmd_GO_DOWN_2.Name = "cmd_GO_DOWN_2"
		Me.cmd_GO_DOWN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_2.Size = New System.Drawing.Size(64, 20)
		Me.cmd_GO_DOWN_2.TabIndex = 66
		Me.cmd_GO_DOWN_2.Text = "-  >>"
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.Color.Yellow
		Me.Line2.Location = New System.Drawing.Point(328, 22)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(32, 1)
		Me.Line2.TabIndex = 88
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.Red
		Me.Line1.Location = New System.Drawing.Point(248, 22)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(32, 1)
		Me.Line1.TabIndex = 89
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label21.Location = New System.Drawing.Point(288, 16)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(41, 16)
		Me.Label21.TabIndex = 64
		Me.Label21.Text = "Axis 1 :"
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label20.Location = New System.Drawing.Point(208, 16)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(41, 16)
		Me.Label20.TabIndex = 63
		Me.Label20.Text = "Axis 0 :"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 24)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(33, 20)
		Me.Label7.TabIndex = 62
		Me.Label7.Text = "PPS"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label6.Location = New System.Drawing.Point(64, 24)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(96, 20)
		Me.Label6.TabIndex = 61
		Me.Label6.Text = "Velocity Profile"
		'
		'Close_Renamed
		'
		Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
		Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Close_Renamed.Location = New System.Drawing.Point(0, 176)
		Me.Close_Renamed.Name = "Close_Renamed"
		Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Close_Renamed.Size = New System.Drawing.Size(96, 44)
		Me.Close_Renamed.TabIndex = 102
		Me.Close_Renamed.Text = "Close"
		Me.Close_Renamed.Visible = False
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.Next_Axis_1)
		Me.Frame6.Controls.Add(Me.DBoolean5)
		Me.Frame6.Controls.Add(Me.Label26)
		Me.Frame6.Controls.Add(Me.Label22)
		Me.Frame6.Controls.Add(Me.Label4)
		Me.Frame6.Controls.Add(Me.Label8)
		Me.Frame6.Controls.Add(Me.Label13)
		Me.Frame6.Controls.Add(Me.Label15)
		Me.Frame6.Controls.Add(Me.Label16)
		Me.Frame6.Controls.Add(Me.Label17)
		Me.Frame6.Controls.Add(Me.Label18)
		Me.Frame6.Controls.Add(Me.Label19)
		Me.Frame6.Controls.Add(Me.GroupBox5)
		Me.Frame6.Controls.Add(Me.Move_Delay_1)
		Me.Frame6.Controls.Add(Me.Label27)
		Me.Frame6.Controls.Add(Me.Next_Card_1)
		Me.Frame6.Controls.Add(Me.GroupBox1)
		Me.Frame6.Controls.Add(Me.Frame11)
		Me.Frame6.Controls.Add(Me.T_Deceleration_1)
		Me.Frame6.Controls.Add(Me.T_Acceleration_1)
		Me.Frame6.Controls.Add(Me.Maximum_Velocity_1)
		Me.Frame6.Controls.Add(Me.Start_Velocity_1)
		Me.Frame6.Controls.Add(Me._Frame5_0)
		Me.Frame6.Controls.Add(Me.Label33)
		Me.Frame6.Controls.Add(Me.Label34)
		Me.Frame6.Controls.Add(Me._Label25_2)
		Me.Frame6.Controls.Add(Me.Label35)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame6.Location = New System.Drawing.Point(8, 8)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(368, 192)
		Me.Frame6.TabIndex = 0
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Card 0 Axis 0"
		'
		'Next_Axis_1
		'
		Me.Next_Axis_1.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Axis_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Axis_1.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Axis_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Axis_1.Location = New System.Drawing.Point(296, 160)
		Me.Next_Axis_1.Name = "Next_Axis_1"
		Me.Next_Axis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Axis_1.Size = New System.Drawing.Size(64, 24)
		Me.Next_Axis_1.TabIndex = 124
		Me.Next_Axis_1.Text = "Next Axis"
		Me.Next_Axis_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'DBoolean5
		'
		Me.DBoolean5.ContainingControl = Me
		Me.DBoolean5.Enabled = True
		Me.DBoolean5.Location = New System.Drawing.Point(16, 152)
		Me.DBoolean5.Name = "DBoolean5"
		Me.DBoolean5.OcxState = CType(resources.GetObject("DBoolean5.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DBoolean5.Size = New System.Drawing.Size(272, 20)
		Me.DBoolean5.TabIndex = 123
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(264, 176)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(32, 12)
		Me.Label26.TabIndex = 122
		Me.Label26.Text = "INP"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(240, 176)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(24, 12)
		Me.Label22.TabIndex = 121
		Me.Label22.Text = "SD"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(208, 176)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(32, 12)
		Me.Label4.TabIndex = 119
		Me.Label4.Text = "CMP"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(184, 176)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(24, 12)
		Me.Label8.TabIndex = 118
		Me.Label8.Text = "EZ"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(152, 176)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(32, 12)
		Me.Label13.TabIndex = 117
		Me.Label13.Text = "ERC"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(120, 176)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(36, 12)
		Me.Label15.TabIndex = 116
		Me.Label15.Text = "ORG"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
	End Sub
#End Region
End Class
