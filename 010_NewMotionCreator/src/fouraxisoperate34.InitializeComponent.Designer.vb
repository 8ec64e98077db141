Option Strict Off
Option Explicit On
Partial Class fouraxisoperate34
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fouraxisoperate34))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Label92 = New System.Windows.Forms.Label
		Me.Label93 = New System.Windows.Forms.Label
		Me.Label94 = New System.Windows.Forms.Label
		Me.Label95 = New System.Windows.Forms.Label
		Me.Frame22 = New System.Windows.Forms.GroupBox
		Me.Label48 = New System.Windows.Forms.Label
		Me.Label49 = New System.Windows.Forms.Label
		Me.Show_Vel_4 = New System.Windows.Forms.TextBox
		Me.Command_Position_4 = New System.Windows.Forms.TextBox
		Me.cmd_GO_DOWN_4 = New System.Windows.Forms.Button
		Me.cmd_STOP_4 = New System.Windows.Forms.Button
		Me.cmd_GO_UP_4 = New System.Windows.Forms.Button
		Me.Frame20 = New System.Windows.Forms.GroupBox
		Me.Label46 = New System.Windows.Forms.Label
		Me.Label47 = New System.Windows.Forms.Label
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
		Me.Label44 = New System.Windows.Forms.Label
		Me.Label45 = New System.Windows.Forms.Label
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
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.IO_Status_INP2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_ALM2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_SVON2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_RDY2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_MSD2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_ORG2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_EZ2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_PEL2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_MEL2 = New System.Windows.Forms.PictureBox
		Me.IO_Status_PSD2 = New System.Windows.Forms.PictureBox
		Me.Move_Delay_2 = New System.Windows.Forms.TextBox
		Me.Label25 = New System.Windows.Forms.Label
		Me.Next_Axis_2 = New System.Windows.Forms.Button
		Me.Next_Card_2 = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.S_Acceleration_2 = New System.Windows.Forms.TextBox
		Me.S_Deceleration_2 = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.Position2_1 = New System.Windows.Forms.TextBox
		Me.Position2_2 = New System.Windows.Forms.TextBox
		Me.Distance2 = New System.Windows.Forms.TextBox
		Me.cbo_Operation_Mode_2 = New System.Windows.Forms.ComboBox
		Me.Start_Velocity_2 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_2 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_2 = New System.Windows.Forms.TextBox
		Me.T_Deceleration_2 = New System.Windows.Forms.TextBox
		Me.Label24 = New System.Windows.Forms.Label
		Me._Label25_0 = New System.Windows.Forms.Label
		Me.Accel_Label = New System.Windows.Forms.Label
		Me.Decel_Label = New System.Windows.Forms.Label
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_B_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_B_0 = New System.Windows.Forms.RadioButton
		Me._Frame5_1 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_2 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_2 = New System.Windows.Forms.RadioButton
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_2 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_2 = New System.Windows.Forms.RadioButton
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.Label42 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.IO_Status_INP1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_ALM1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_SVON1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_RDY1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_MSD1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_ORG1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_EZ1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_PEL1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_MEL1 = New System.Windows.Forms.PictureBox
		Me.IO_Status_PSD1 = New System.Windows.Forms.PictureBox
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_A_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_A_0 = New System.Windows.Forms.RadioButton
		Me.Label54 = New System.Windows.Forms.Label
		Me.Move_Delay_1 = New System.Windows.Forms.TextBox
		Me.Label27 = New System.Windows.Forms.Label
		Me.Next_Axis_1 = New System.Windows.Forms.Button
		Me.Next_Card_1 = New System.Windows.Forms.Button
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_1 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_1 = New System.Windows.Forms.RadioButton
		Me.Label5 = New System.Windows.Forms.Label
		Me.Frame11 = New System.Windows.Forms.GroupBox
		Me.S_Deceleration_1 = New System.Windows.Forms.TextBox
		Me.S_Acceleration_1 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label39 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Position1_1 = New System.Windows.Forms.TextBox
		Me.Position1_2 = New System.Windows.Forms.TextBox
		Me.cbo_Operation_Mode_1 = New System.Windows.Forms.ComboBox
		Me.Distance1 = New System.Windows.Forms.TextBox
		Me.T_Deceleration_1 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_1 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_1 = New System.Windows.Forms.TextBox
		Me.Start_Velocity_1 = New System.Windows.Forms.TextBox
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me._Label25_2 = New System.Windows.Forms.Label
		Me.Label35 = New System.Windows.Forms.Label
		Me.GroupBox7 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_11 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_11 = New System.Windows.Forms.RadioButton
		Me.DBoolean2 = New System.Windows.Forms.PictureBox
		Me.DBoolean3 = New System.Windows.Forms.PictureBox
		Me.Close_Renamed = New System.Windows.Forms.Button
		Me.Save_Config = New System.Windows.Forms.Button
		Me.btnClearPlots = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button1 = New System.Windows.Forms.Button
		Me.Frame10 = New System.Windows.Forms.GroupBox
		Me.Label41 = New System.Windows.Forms.Label
		Me.Label43 = New System.Windows.Forms.Label
		Me.Label50 = New System.Windows.Forms.Label
		Me.Label51 = New System.Windows.Forms.Label
		Me.Label52 = New System.Windows.Forms.Label
		Me.Label53 = New System.Windows.Forms.Label
		Me.Label55 = New System.Windows.Forms.Label
		Me.Label56 = New System.Windows.Forms.Label
		Me.Label57 = New System.Windows.Forms.Label
		Me.Label58 = New System.Windows.Forms.Label
		Me.IO_Status_INP3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_ALM3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_SVON3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_RDY3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_MSD3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_ORG3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_EZ3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_PEL3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_MEL3 = New System.Windows.Forms.PictureBox
		Me.IO_Status_PSD3 = New System.Windows.Forms.PictureBox
		Me.Move_Delay_3 = New System.Windows.Forms.TextBox
		Me.Label59 = New System.Windows.Forms.Label
		Me.Next_Axis_3 = New System.Windows.Forms.Button
		Me.Next_Card_3 = New System.Windows.Forms.Button
		Me.GroupBox9 = New System.Windows.Forms.GroupBox
		Me.S_Acceleration_3 = New System.Windows.Forms.TextBox
		Me.S_Deceleration_3 = New System.Windows.Forms.TextBox
		Me.Label60 = New System.Windows.Forms.Label
		Me.Label61 = New System.Windows.Forms.Label
		Me.Label62 = New System.Windows.Forms.Label
		Me.Label63 = New System.Windows.Forms.Label
		Me.Label64 = New System.Windows.Forms.Label
		Me.Position3_1 = New System.Windows.Forms.TextBox
		Me.Position3_2 = New System.Windows.Forms.TextBox
		Me.Distance3 = New System.Windows.Forms.TextBox
		Me.cbo_Operation_Mode_3 = New System.Windows.Forms.ComboBox
		Me.Start_Velocity_3 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_3 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_3 = New System.Windows.Forms.TextBox
		Me.T_Deceleration_3 = New System.Windows.Forms.TextBox
		Me.Label65 = New System.Windows.Forms.Label
		Me.Label66 = New System.Windows.Forms.Label
		Me.Label67 = New System.Windows.Forms.Label
		Me.Label68 = New System.Windows.Forms.Label
		Me.GroupBox10 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_C_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_C_0 = New System.Windows.Forms.RadioButton
		Me.GroupBox11 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_3 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_3 = New System.Windows.Forms.RadioButton
		Me.GroupBox12 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_3 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_3 = New System.Windows.Forms.RadioButton
		Me.Frame12 = New System.Windows.Forms.GroupBox
		Me.Label69 = New System.Windows.Forms.Label
		Me.Label70 = New System.Windows.Forms.Label
		Me.Label71 = New System.Windows.Forms.Label
		Me.Label72 = New System.Windows.Forms.Label
		Me.Label73 = New System.Windows.Forms.Label
		Me.Label74 = New System.Windows.Forms.Label
		Me.Label75 = New System.Windows.Forms.Label
		Me.Label76 = New System.Windows.Forms.Label
		Me.Label77 = New System.Windows.Forms.Label
		Me.Label78 = New System.Windows.Forms.Label
		Me.IO_Status_INP4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_ALM4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_SVON4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_RDY4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_MSD4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_ORG4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_EZ4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_PEL4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_MEL4 = New System.Windows.Forms.PictureBox
		Me.IO_Status_PSD4 = New System.Windows.Forms.PictureBox
		Me.Move_Delay_4 = New System.Windows.Forms.TextBox
		Me.Label79 = New System.Windows.Forms.Label
		Me.Next_Axis_4 = New System.Windows.Forms.Button
		Me.Next_Card_4 = New System.Windows.Forms.Button
		Me.GroupBox13 = New System.Windows.Forms.GroupBox
		Me.S_Acceleration_4 = New System.Windows.Forms.TextBox
		Me.S_Deceleration_4 = New System.Windows.Forms.TextBox
		Me.Label80 = New System.Windows.Forms.Label
		Me.Label81 = New System.Windows.Forms.Label
		Me.Label82 = New System.Windows.Forms.Label
		Me.Label83 = New System.Windows.Forms.Label
		Me.Label86 = New System.Windows.Forms.Label
		Me.Position4_1 = New System.Windows.Forms.TextBox
		Me.Position4_2 = New System.Windows.Forms.TextBox
		Me.Distance4 = New System.Windows.Forms.TextBox
		Me.cbo_Operation_Mode_4 = New System.Windows.Forms.ComboBox
		Me.Start_Velocity_4 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_4 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_4 = New System.Windows.Forms.TextBox
		Me.T_Deceleration_4 = New System.Windows.Forms.TextBox
		Me.Label87 = New System.Windows.Forms.Label
		Me.Label88 = New System.Windows.Forms.Label
		Me.Label89 = New System.Windows.Forms.Label
		Me.Label90 = New System.Windows.Forms.Label
		Me.GroupBox14 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_D_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_D_0 = New System.Windows.Forms.RadioButton
		Me.GroupBox15 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_4 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_4 = New System.Windows.Forms.RadioButton
		Me.GroupBox16 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_4 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_4 = New System.Windows.Forms.RadioButton
		Me.Button3 = New System.Windows.Forms.Button
		Me.Button4 = New System.Windows.Forms.Button
		Me.Frame3.SuspendLayout()
		Me.Frame22.SuspendLayout()
		Me.Frame20.SuspendLayout()
		CType(Me.DChart1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame9.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me._Frame5_1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me.GroupBox9.SuspendLayout()
		Me.GroupBox10.SuspendLayout()
		Me.GroupBox11.SuspendLayout()
		Me.GroupBox12.SuspendLayout()
		Me.Frame12.SuspendLayout()
		Me.GroupBox13.SuspendLayout()
		Me.GroupBox14.SuspendLayout()
		Me.GroupBox15.SuspendLayout()
		Me.GroupBox16.SuspendLayout()
		Me.SuspendLayout()
		'Timer1
		Me.Timer1.Enabled = True
		'Frame3
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Label92)
		Me.Frame3.Controls.Add(Me.Label93)
		Me.Frame3.Controls.Add(Me.Label94)
		Me.Frame3.Controls.Add(Me.Label95)
		Me.Frame3.Controls.Add(Me.Frame22)
		Me.Frame3.Controls.Add(Me.Frame20)
		Me.Frame3.Controls.Add(Me.DChart1)
		Me.Frame3.Controls.Add(Me.Frame9)
		Me.Frame3.Controls.Add(Me.Frame2)
		Me.Frame3.Controls.Add(Me.Line2)
		Me.Frame3.Controls.Add(Me.Line1)
		Me.Frame3.Controls.Add(Me.Label21)
		Me.Frame3.Controls.Add(Me.Label20)
		Me.Frame3.Controls.Add(Me.Label7)
		Me.Frame3.Controls.Add(Me.Label6)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame3.Location = New System.Drawing.Point(8, 392)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(632, 232)
		Me.Frame3.TabIndex = 60
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Operate"
		'Label92
		Me.Label92.BackColor = System.Drawing.Color.DarkOrange
		Me.Label92.Location = New System.Drawing.Point(328, 40)
		Me.Label92.Name = "Label92"
		Me.Label92.Size = New System.Drawing.Size(32, 1)
		Me.Label92.TabIndex = 99
		'Label93
		Me.Label93.BackColor = System.Drawing.Color.Lime
		Me.Label93.Location = New System.Drawing.Point(248, 40)
		Me.Label93.Name = "Label93"
		Me.Label93.Size = New System.Drawing.Size(32, 1)
		Me.Label93.TabIndex = 100
		'Label94
		Me.Label94.BackColor = System.Drawing.SystemColors.Control
		Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label94.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label94.Location = New System.Drawing.Point(208, 32)
		Me.Label94.Name = "Label94"
		Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label94.Size = New System.Drawing.Size(41, 16)
		Me.Label94.TabIndex = 98
		Me.Label94.Text = "Axis 2 :"
		'Label95
		Me.Label95.BackColor = System.Drawing.SystemColors.Control
		Me.Label95.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label95.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label95.Location = New System.Drawing.Point(288, 32)
		Me.Label95.Name = "Label95"
		Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label95.Size = New System.Drawing.Size(41, 16)
		Me.Label95.TabIndex = 97
		Me.Label95.Text = "Axis 3 :"
		'Frame22
		Me.Frame22.BackColor = System.Drawing.SystemColors.Control
		Me.Frame22.Controls.Add(Me.Label48)
		Me.Frame22.Controls.Add(Me.Label49)
		Me.Frame22.Controls.Add(Me.Show_Vel_4)
		Me.Frame22.Controls.Add(Me.Command_Position_4)
		Me.Frame22.Controls.Add(Me.cmd_GO_DOWN_4)
		Me.Frame22.Controls.Add(Me.cmd_STOP_4)
		Me.Frame22.Controls.Add(Me.cmd_GO_UP_4)
		Me.Frame22.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame22.Location = New System.Drawing.Point(368, 176)
		Me.Frame22.Name = "Frame22"
		Me.Frame22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame22.Size = New System.Drawing.Size(249, 56)
		Me.Frame22.TabIndex = 92
		Me.Frame22.TabStop = False
		Me.Frame22.Text = "Axis 4"
		'Label48
		Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label48.ForeColor = System.Drawing.Color.Black
		Me.Label48.Location = New System.Drawing.Point(136, 16)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(24, 12)
		Me.Label48.TabIndex = 87
		Me.Label48.Text = "Vel"
		'Label49
		Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label49.ForeColor = System.Drawing.Color.Black
		Me.Label49.Location = New System.Drawing.Point(24, 16)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(32, 12)
		Me.Label49.TabIndex = 86
		Me.Label49.Text = "Pos"
		'Show_Vel_4
		Me.Show_Vel_4.AcceptsReturn = True
		Me.Show_Vel_4.AutoSize = False
		Me.Show_Vel_4.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_4.Enabled = False
		Me.Show_Vel_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_4.Location = New System.Drawing.Point(160, 16)
		Me.Show_Vel_4.MaxLength = 0
		Me.Show_Vel_4.Name = "Show_Vel_4"
		Me.Show_Vel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_4.Size = New System.Drawing.Size(72, 16)
		Me.Show_Vel_4.TabIndex = 83
		Me.Show_Vel_4.Text = ""
		'Command_Position_4
		Me.Command_Position_4.AcceptsReturn = True
		Me.Command_Position_4.AutoSize = False
		Me.Command_Position_4.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_4.Enabled = False
		Me.Command_Position_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_4.Location = New System.Drawing.Point(56, 16)
		Me.Command_Position_4.MaxLength = 0
		Me.Command_Position_4.Name = "Command_Position_4"
		Me.Command_Position_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_4.Size = New System.Drawing.Size(72, 16)
		Me.Command_Position_4.TabIndex = 82
		Me.Command_Position_4.Text = ""
		'cmd_GO_DOWN_4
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
		'cmd_STOP_4
		Me.cmd_STOP_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_4.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_4.Location = New System.Drawing.Point(96, 32)
		Me.cmd_STOP_4.Name = "cmd_STOP_4"
		Me.cmd_STOP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_4.Size = New System.Drawing.Size(64, 20)
		Me.cmd_STOP_4.TabIndex = 76
		Me.cmd_STOP_4.Text = "STOP"
		'cmd_GO_UP_4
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
		'Frame20
		Me.Frame20.BackColor = System.Drawing.SystemColors.Control
		Me.Frame20.Controls.Add(Me.Label46)
		Me.Frame20.Controls.Add(Me.Label47)
		Me.Frame20.Controls.Add(Me.Show_Vel_3)
		Me.Frame20.Controls.Add(Me.Command_Position_3)
		Me.Frame20.Controls.Add(Me.cmd_GO_DOWN_3)
		Me.Frame20.Controls.Add(Me.cmd_STOP_3)
		Me.Frame20.Controls.Add(Me.cmd_GO_UP_3)
		Me.Frame20.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame20.Location = New System.Drawing.Point(368, 120)
		Me.Frame20.Name = "Frame20"
		Me.Frame20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame20.Size = New System.Drawing.Size(249, 56)
		Me.Frame20.TabIndex = 91
		Me.Frame20.TabStop = False
		Me.Frame20.Text = "Axis 3"
		'Label46
		Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label46.ForeColor = System.Drawing.Color.Black
		Me.Label46.Location = New System.Drawing.Point(136, 16)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(24, 12)
		Me.Label46.TabIndex = 87
		Me.Label46.Text = "Vel"
		'Label47
		Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label47.ForeColor = System.Drawing.Color.Black
		Me.Label47.Location = New System.Drawing.Point(24, 16)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(32, 12)
		Me.Label47.TabIndex = 86
		Me.Label47.Text = "Pos"
		'Show_Vel_3
		Me.Show_Vel_3.AcceptsReturn = True
		Me.Show_Vel_3.AutoSize = False
		Me.Show_Vel_3.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_3.Enabled = False
		Me.Show_Vel_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_3.Location = New System.Drawing.Point(160, 16)
		Me.Show_Vel_3.MaxLength = 0
		Me.Show_Vel_3.Name = "Show_Vel_3"
		Me.Show_Vel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_3.Size = New System.Drawing.Size(72, 16)
		Me.Show_Vel_3.TabIndex = 83
		Me.Show_Vel_3.Text = ""
		'Command_Position_3
		Me.Command_Position_3.AcceptsReturn = True
		Me.Command_Position_3.AutoSize = False
		Me.Command_Position_3.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_3.Enabled = False
		Me.Command_Position_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_3.Location = New System.Drawing.Point(56, 16)
		Me.Command_Position_3.MaxLength = 0
		Me.Command_Position_3.Name = "Command_Position_3"
		Me.Command_Position_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_3.Size = New System.Drawing.Size(72, 16)
		Me.Command_Position_3.TabIndex = 82
		Me.Command_Position_3.Text = ""
		'cmd_GO_DOWN_3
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
		'cmd_STOP_3
		Me.cmd_STOP_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_3.Location = New System.Drawing.Point(96, 32)
		Me.cmd_STOP_3.Name = "cmd_STOP_3"
		Me.cmd_STOP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_3.Size = New System.Drawing.Size(64, 20)
		Me.cmd_STOP_3.TabIndex = 76
		Me.cmd_STOP_3.Text = "STOP"
		'cmd_GO_UP_3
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
		'DChart1
		Me.DChart1.ContainingControl = Me
		Me.DChart1.Enabled = True
		Me.DChart1.Location = New System.Drawing.Point(8, 48)
		Me.DChart1.Name = "DChart1"
		Me.DChart1.OcxState = CType(resources.GetObject("DChart1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DChart1.Size = New System.Drawing.Size(352, 176)
		Me.DChart1.TabIndex = 90
		'Frame9
		Me.Frame9.BackColor = System.Drawing.SystemColors.Control
		Me.Frame9.Controls.Add(Me.Label85)
		Me.Frame9.Controls.Add(Me.Label84)
		Me.Frame9.Controls.Add(Me.Show_Vel_1)
		Me.Frame9.Controls.Add(Me.Command_Position_1)
		Me.Frame9.Controls.Add(Me.cmd_GO_DOWN_1)
		Me.Frame9.Controls.Add(Me.cmd_STOP_1)
		Me.Frame9.Controls.Add(Me.cmd_GO_UP_1)
		Me.Frame9.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame9.Location = New System.Drawing.Point(368, 8)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame9.Size = New System.Drawing.Size(249, 56)
		Me.Frame9.TabIndex = 74
		Me.Frame9.TabStop = False
		Me.Frame9.Text = "Axis 0"
		'Label85
		Me.Label85.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label85.ForeColor = System.Drawing.Color.Black
		Me.Label85.Location = New System.Drawing.Point(136, 16)
		Me.Label85.Name = "Label85"
		Me.Label85.Size = New System.Drawing.Size(24, 12)
		Me.Label85.TabIndex = 87
		Me.Label85.Text = "Vel"
		'Label84
		Me.Label84.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label84.ForeColor = System.Drawing.Color.Black
		Me.Label84.Location = New System.Drawing.Point(24, 16)
		Me.Label84.Name = "Label84"
		Me.Label84.Size = New System.Drawing.Size(32, 12)
		Me.Label84.TabIndex = 86
		Me.Label84.Text = "Pos"
		'Show_Vel_1
		Me.Show_Vel_1.AcceptsReturn = True
		Me.Show_Vel_1.AutoSize = False
		Me.Show_Vel_1.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_1.Enabled = False
		Me.Show_Vel_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_1.Location = New System.Drawing.Point(160, 16)
		Me.Show_Vel_1.MaxLength = 0
		Me.Show_Vel_1.Name = "Show_Vel_1"
		Me.Show_Vel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_1.Size = New System.Drawing.Size(72, 16)
		Me.Show_Vel_1.TabIndex = 83
		Me.Show_Vel_1.Text = ""
		'Command_Position_1
		Me.Command_Position_1.AcceptsReturn = True
		Me.Command_Position_1.AutoSize = False
		Me.Command_Position_1.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_1.Enabled = False
		Me.Command_Position_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_1.Location = New System.Drawing.Point(56, 16)
		Me.Command_Position_1.MaxLength = 0
		Me.Command_Position_1.Name = "Command_Position_1"
		Me.Command_Position_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_1.Size = New System.Drawing.Size(72, 16)
		Me.Command_Position_1.TabIndex = 82
		Me.Command_Position_1.Text = ""
		'cmd_GO_DOWN_1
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
		'cmd_STOP_1
		Me.cmd_STOP_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_1.Location = New System.Drawing.Point(96, 32)
		Me.cmd_STOP_1.Name = "cmd_STOP_1"
		Me.cmd_STOP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_1.Size = New System.Drawing.Size(64, 20)
		Me.cmd_STOP_1.TabIndex = 76
		Me.cmd_STOP_1.Text = "STOP"
		'cmd_GO_UP_1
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
		'Frame2
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.Label44)
		Me.Frame2.Controls.Add(Me.Label45)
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
		'Label44
		Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label44.ForeColor = System.Drawing.Color.Black
		Me.Label44.Location = New System.Drawing.Point(136, 16)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(24, 12)
		Me.Label44.TabIndex = 89
		Me.Label44.Text = "Vel"
		'Label45
		Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label45.ForeColor = System.Drawing.Color.Black
		Me.Label45.Location = New System.Drawing.Point(24, 16)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(32, 12)
		Me.Label45.TabIndex = 88
		Me.Label45.Text = "Pos"
		'Show_Vel_2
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
		'Command_Position_2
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
		'cmd_GO_UP_2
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
		'cmd_STOP_2
		Me.cmd_STOP_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_2.Location = New System.Drawing.Point(96, 32)
		Me.cmd_STOP_2.Name = "cmd_STOP_2"
		Me.cmd_STOP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_2.Size = New System.Drawing.Size(64, 20)
		Me.cmd_STOP_2.TabIndex = 67
		Me.cmd_STOP_2.Text = "STOP"
		'cmd_GO_DOWN_2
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
		'Line2
		Me.Line2.BackColor = System.Drawing.Color.Yellow
		Me.Line2.Location = New System.Drawing.Point(328, 28)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(32, 1)
		Me.Line2.TabIndex = 88
		'Line1
		Me.Line1.BackColor = System.Drawing.Color.Red
		Me.Line1.Location = New System.Drawing.Point(248, 28)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(32, 1)
		Me.Line1.TabIndex = 89
		'Label21
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label21.Location = New System.Drawing.Point(288, 18)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(41, 20)
		Me.Label21.TabIndex = 64
		Me.Label21.Text = "Axis 1 :"
		'Label20
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label20.Location = New System.Drawing.Point(208, 18)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(41, 20)
		Me.Label20.TabIndex = 63
		Me.Label20.Text = "Axis 0 :"
		'Label7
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
		'Label6
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label6.Location = New System.Drawing.Point(104, 24)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(96, 20)
		Me.Label6.TabIndex = 61
		Me.Label6.Text = "Velocity Profile"
		'Frame8
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.Label11)
		Me.Frame8.Controls.Add(Me.Label12)
		Me.Frame8.Controls.Add(Me.Label14)
		Me.Frame8.Controls.Add(Me.Label23)
		Me.Frame8.Controls.Add(Me.Label28)
		Me.Frame8.Controls.Add(Me.Label30)
		Me.Frame8.Controls.Add(Me.Label31)
		Me.Frame8.Controls.Add(Me.Label32)
		Me.Frame8.Controls.Add(Me.Label36)
		Me.Frame8.Controls.Add(Me.Label37)
		Me.Frame8.Controls.Add(Me.IO_Status_INP2)
		Me.Frame8.Controls.Add(Me.IO_Status_ALM2)
		Me.Frame8.Controls.Add(Me.IO_Status_SVON2)
		Me.Frame8.Controls.Add(Me.IO_Status_RDY2)
		Me.Frame8.Controls.Add(Me.IO_Status_MSD2)
		Me.Frame8.Controls.Add(Me.IO_Status_ORG2)
		Me.Frame8.Controls.Add(Me.IO_Status_EZ2)
		Me.Frame8.Controls.Add(Me.IO_Status_PEL2)
		Me.Frame8.Controls.Add(Me.IO_Status_MEL2)
		Me.Frame8.Controls.Add(Me.IO_Status_PSD2)
		Me.Frame8.Controls.Add(Me.Move_Delay_2)
		Me.Frame8.Controls.Add(Me.Label25)
		Me.Frame8.Controls.Add(Me.Next_Axis_2)
		Me.Frame8.Controls.Add(Me.Next_Card_2)
		Me.Frame8.Controls.Add(Me.Frame1)
		Me.Frame8.Controls.Add(Me.Start_Velocity_2)
		Me.Frame8.Controls.Add(Me.Maximum_Velocity_2)
		Me.Frame8.Controls.Add(Me.T_Acceleration_2)
		Me.Frame8.Controls.Add(Me.T_Deceleration_2)
		Me.Frame8.Controls.Add(Me.Label24)
		Me.Frame8.Controls.Add(Me._Label25_0)
		Me.Frame8.Controls.Add(Me.Accel_Label)
		Me.Frame8.Controls.Add(Me.Decel_Label)
		Me.Frame8.Controls.Add(Me.GroupBox6)
		Me.Frame8.Controls.Add(Me._Frame5_1)
		Me.Frame8.Controls.Add(Me.GroupBox2)
		Me.Frame8.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame8.Location = New System.Drawing.Point(384, 8)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(368, 192)
		Me.Frame8.TabIndex = 30
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "Card 0 Axis 1"
		'Label11
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(272, 168)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(24, 16)
		Me.Label11.TabIndex = 151
		Me.Label11.Text = "INP"
		'Label12
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(176, 168)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(32, 16)
		Me.Label12.TabIndex = 150
		Me.Label12.Text = "ALM"
		'Label14
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(208, 168)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(40, 16)
		Me.Label14.TabIndex = 149
		Me.Label14.Text = "SVON"
		'Label23
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(248, 168)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(32, 16)
		Me.Label23.TabIndex = 148
		Me.Label23.Text = "RDY"
		'Label28
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(88, 168)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(32, 16)
		Me.Label28.TabIndex = 147
		Me.Label28.Text = "- SD"
		'Label30
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.InitializeComponentPart2()
		Me.InitializeComponentPart3()
		Me.InitializeComponentPart4()
		Me.InitializeComponentPart5()
	End Sub
#End Region
End Class
