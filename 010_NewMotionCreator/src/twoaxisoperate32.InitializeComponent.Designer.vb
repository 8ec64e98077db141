Partial Friend Class twoaxisoperate32
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(twoaxisoperate32))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.DChart1 = New AxDBGRAPHLib.AxDChart
		Me.Frame9 = New System.Windows.Forms.GroupBox
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.Show_Vel_1 = New System.Windows.Forms.TextBox
		Me.Frame10 = New System.Windows.Forms.GroupBox
		Me.Command_Position_1 = New System.Windows.Forms.TextBox
		Me.cmd_GO_DOWN_1 = New System.Windows.Forms.Button
		Me.cmd_STOP_1 = New System.Windows.Forms.Button
		Me.cmd_GO_UP_1 = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.Show_Vel_2 = New System.Windows.Forms.TextBox
		Me.Frame12 = New System.Windows.Forms.GroupBox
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
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.grp_SVON_logic_B_1 = New System.Windows.Forms.RadioButton
		Me.grp_SVON_logic_B_0 = New System.Windows.Forms.RadioButton
		Me.Move_Delay_2 = New System.Windows.Forms.TextBox
		Me.Label25 = New System.Windows.Forms.Label
		Me.S_Acceleration_2 = New System.Windows.Forms.TextBox
		Me.S_Deceleration_2 = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve_2 = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve_2 = New System.Windows.Forms.RadioButton
		Me.Next_Axis_2 = New System.Windows.Forms.Button
		Me.Next_Card_2 = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Position2_1 = New System.Windows.Forms.TextBox
		Me.Position2_2 = New System.Windows.Forms.TextBox
		Me.Label40 = New System.Windows.Forms.Label
		Me.Label41 = New System.Windows.Forms.Label
		Me.Distance2 = New System.Windows.Forms.TextBox
		Me.cbo_Operation_Mode_2 = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me._Frame5_1 = New System.Windows.Forms.GroupBox
		Me.Repeat_Mode_ON_2 = New System.Windows.Forms.RadioButton
		Me.Repeat_Mode_OFF_2 = New System.Windows.Forms.RadioButton
		Me.Start_Velocity_2 = New System.Windows.Forms.TextBox
		Me.Maximum_Velocity_2 = New System.Windows.Forms.TextBox
		Me.T_Acceleration_2 = New System.Windows.Forms.TextBox
		Me.T_Deceleration_2 = New System.Windows.Forms.TextBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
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
		Me.Label43 = New System.Windows.Forms.Label
		Me.IO_Status_ERC2 = New System.Windows.Forms.PictureBox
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
		Me.Label24 = New System.Windows.Forms.Label
		Me._Label25_0 = New System.Windows.Forms.Label
		Me.Accel_Label = New System.Windows.Forms.Label
		Me.Decel_Label = New System.Windows.Forms.Label
		Me.Frame6 = New System.Windows.Forms.GroupBox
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
		Me.S_Deceleration_1 = New System.Windows.Forms.TextBox
		Me.S_Acceleration_1 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me.Label26 = New System.Windows.Forms.Label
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
		Me.IO_Status_ERC1 = New System.Windows.Forms.PictureBox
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
		Me.Frame11 = New System.Windows.Forms.GroupBox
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
		Me.Frame3.SuspendLayout()
		CType(Me.DChart1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame9.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.Frame12.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me._Frame5_1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.SuspendLayout()
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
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
		Me.Frame3.Location = New System.Drawing.Point(16, 368)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(625, 248)
		Me.Frame3.TabIndex = 60
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Operate"
		'
		'DChart1
		'
		Me.DChart1.ContainingControl = Me
		Me.DChart1.Enabled = True
		Me.DChart1.Location = New System.Drawing.Point(8, 40)
		Me.DChart1.Name = "DChart1"
		Me.DChart1.OcxState = CType(resources.GetObject("DChart1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DChart1.Size = New System.Drawing.Size(352, 192)
		Me.DChart1.TabIndex = 90
		'
		'Frame9
		'
		Me.Frame9.BackColor = System.Drawing.SystemColors.Control
		Me.Frame9.Controls.Add(Me.GroupBox3)
		Me.Frame9.Controls.Add(Me.Frame10)
		Me.Frame9.Controls.Add(Me.cmd_GO_DOWN_1)
		Me.Frame9.Controls.Add(Me.cmd_STOP_1)
		Me.Frame9.Controls.Add(Me.cmd_GO_UP_1)
		Me.Frame9.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame9.Location = New System.Drawing.Point(368, 16)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame9.Size = New System.Drawing.Size(249, 112)
		Me.Frame9.TabIndex = 74
		Me.Frame9.TabStop = False
		Me.Frame9.Text = "Axis 0"
		'
		'GroupBox3
		'
		Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox3.Controls.Add(Me.Show_Vel_1)
		Me.GroupBox3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox3.Location = New System.Drawing.Point(128, 16)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox3.Size = New System.Drawing.Size(112, 45)
		Me.GroupBox3.TabIndex = 80
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Velocity"
		'
		'Show_Vel_1
		'
		Me.Show_Vel_1.AcceptsReturn = True
		Me.Show_Vel_1.AutoSize = False
		Me.Show_Vel_1.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_1.Enabled = False
		Me.Show_Vel_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_1.Location = New System.Drawing.Point(16, 16)
		Me.Show_Vel_1.MaxLength = 0
		Me.Show_Vel_1.Name = "Show_Vel_1"
		Me.Show_Vel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_1.Size = New System.Drawing.Size(89, 23)
		Me.Show_Vel_1.TabIndex = 81
		Me.Show_Vel_1.Text = ""
		'
		'Frame10
		'
		Me.Frame10.BackColor = System.Drawing.SystemColors.Control
		Me.Frame10.Controls.Add(Me.Command_Position_1)
		Me.Frame10.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame10.Location = New System.Drawing.Point(8, 16)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame10.Size = New System.Drawing.Size(112, 45)
		Me.Frame10.TabIndex = 79
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "Current Position"
		'
		'Command_Position_1
		'
		Me.Command_Position_1.AcceptsReturn = True
		Me.Command_Position_1.AutoSize = False
		Me.Command_Position_1.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_1.Enabled = False
		Me.Command_Position_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_1.Location = New System.Drawing.Point(16, 16)
		Me.Command_Position_1.MaxLength = 0
		Me.Command_Position_1.Name = "Command_Position_1"
		Me.Command_Position_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_1.Size = New System.Drawing.Size(89, 23)
		Me.Command_Position_1.TabIndex = 81
		Me.Command_Position_1.Text = ""
		'
		'cmd_GO_DOWN_1
		'
		Me.cmd_GO_DOWN_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_DOWN_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_DOWN_1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_DOWN_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_1.Location = New System.Drawing.Point(176, 64)
		Me.cmd_GO_DOWN_1.Name = "cmd_GO_DOWN_1"
		Me.cmd_GO_DOWN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_1.Size = New System.Drawing.Size(64, 38)
		Me.cmd_GO_DOWN_1.TabIndex = 77
		Me.cmd_GO_DOWN_1.Text = "-  >>"
		'
		'cmd_STOP_1
		'
		Me.cmd_STOP_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_1.Location = New System.Drawing.Point(91, 64)
		Me.cmd_STOP_1.Name = "cmd_STOP_1"
		Me.cmd_STOP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_1.Size = New System.Drawing.Size(64, 38)
		Me.cmd_STOP_1.TabIndex = 76
		Me.cmd_STOP_1.Text = "STOP"
		'
		'cmd_GO_UP_1
		'
		Me.cmd_GO_UP_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_UP_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_UP_1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_UP_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_1.Location = New System.Drawing.Point(8, 64)
		Me.cmd_GO_UP_1.Name = "cmd_GO_UP_1"
		Me.cmd_GO_UP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_1.Size = New System.Drawing.Size(64, 38)
		Me.cmd_GO_UP_1.TabIndex = 75
		Me.cmd_GO_UP_1.Text = "<<  +"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.GroupBox4)
		Me.Frame2.Controls.Add(Me.Frame12)
		Me.Frame2.Controls.Add(Me.cmd_GO_UP_2)
		Me.Frame2.Controls.Add(Me.cmd_STOP_2)
		Me.Frame2.Controls.Add(Me.cmd_GO_DOWN_2)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame2.Location = New System.Drawing.Point(368, 128)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(249, 112)
		Me.Frame2.TabIndex = 65
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Axis 1"
		'
		'GroupBox4
		'
		Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox4.Controls.Add(Me.Show_Vel_2)
		Me.GroupBox4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox4.Location = New System.Drawing.Point(128, 16)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox4.Size = New System.Drawing.Size(112, 45)
		Me.GroupBox4.TabIndex = 81
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Velocity"
		'
		'Show_Vel_2
		'
		Me.Show_Vel_2.AcceptsReturn = True
		Me.Show_Vel_2.AutoSize = False
		Me.Show_Vel_2.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_2.Enabled = False
		Me.Show_Vel_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_2.Location = New System.Drawing.Point(16, 16)
		Me.Show_Vel_2.MaxLength = 0
		Me.Show_Vel_2.Name = "Show_Vel_2"
		Me.Show_Vel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_2.Size = New System.Drawing.Size(89, 23)
		Me.Show_Vel_2.TabIndex = 81
		Me.Show_Vel_2.Text = ""
		'
		'Frame12
		'
		Me.Frame12.BackColor = System.Drawing.SystemColors.Control
		Me.Frame12.Controls.Add(Me.Command_Position_2)
		Me.Frame12.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame12.Location = New System.Drawing.Point(8, 16)
		Me.Frame12.Name = "Frame12"
		Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame12.Size = New System.Drawing.Size(112, 45)
		Me.Frame12.TabIndex = 80
		Me.Frame12.TabStop = False
		Me.Frame12.Text = "Current Position"
		'
		'Command_Position_2
		'
		Me.Command_Position_2.AcceptsReturn = True
		Me.Command_Position_2.AutoSize = False
		Me.Command_Position_2.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_2.Enabled = False
		Me.Command_Position_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_2.Location = New System.Drawing.Point(16, 16)
		Me.Command_Position_2.MaxLength = 0
		Me.Command_Position_2.Name = "Command_Position_2"
		Me.Command_Position_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_2.Size = New System.Drawing.Size(89, 23)
		Me.Command_Position_2.TabIndex = 82
		Me.Command_Position_2.Text = ""
		'
		'cmd_GO_UP_2
		'
		Me.cmd_GO_UP_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_UP_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_UP_2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_UP_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP_2.Location = New System.Drawing.Point(8, 64)
		Me.cmd_GO_UP_2.Name = "cmd_GO_UP_2"
		Me.cmd_GO_UP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP_2.Size = New System.Drawing.Size(64, 38)
		Me.cmd_GO_UP_2.TabIndex = 68
		Me.cmd_GO_UP_2.Text = "<<  +"
		'
		'cmd_STOP_2
		'
		Me.cmd_STOP_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP_2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_STOP_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP_2.Location = New System.Drawing.Point(93, 64)
		Me.cmd_STOP_2.Name = "cmd_STOP_2"
		Me.cmd_STOP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP_2.Size = New System.Drawing.Size(64, 38)
		Me.cmd_STOP_2.TabIndex = 67
		Me.cmd_STOP_2.Text = "STOP"
		'
		'cmd_GO_DOWN_2
		'
		Me.cmd_GO_DOWN_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_DOWN_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_DOWN_2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_GO_DOWN_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN_2.Location = New System.Drawing.Point(176, 64)
		Me.cmd_GO_DOWN_2.Name = "cmd_GO_DOWN_2"
		Me.cmd_GO_DOWN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN_2.Size = New System.Drawing.Size(64, 38)
		Me.cmd_GO_DOWN_2.TabIndex = 66
		Me.cmd_GO_DOWN_2.Text = "-  >>"
		'
		'Line2
		'
		Me.Line2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Line2.Location = New System.Drawing.Point(328, 28)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(32, 1)
		Me.Line2.TabIndex = 88
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.Red
		Me.Line1.Location = New System.Drawing.Point(248, 28)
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
		Me.Label21.Location = New System.Drawing.Point(288, 18)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(41, 20)
		Me.Label21.TabIndex = 64
		Me.Label21.Text = "Axis 1 :"
		'
		'Label20
		'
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
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 18)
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
		Me.Label6.Location = New System.Drawing.Point(104, 18)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(96, 20)
		Me.Label6.TabIndex = 61
		Me.Label6.Text = "Velocity Profile"
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.GroupBox6)
		Me.Frame8.Controls.Add(Me.Move_Delay_2)
		Me.Frame8.Controls.Add(Me.Label25)
		Me.Frame8.Controls.Add(Me.S_Acceleration_2)
		Me.Frame8.Controls.Add(Me.S_Deceleration_2)
		Me.Frame8.Controls.Add(Me.Label9)
		Me.Frame8.Controls.Add(Me.Label10)
		Me.Frame8.Controls.Add(Me.GroupBox2)
		Me.Frame8.Controls.Add(Me.Next_Axis_2)
		Me.Frame8.Controls.Add(Me.Next_Card_2)
		Me.Frame8.Controls.Add(Me.Frame1)
		Me.Frame8.Controls.Add(Me._Frame5_1)
		Me.Frame8.Controls.Add(Me.Start_Velocity_2)
		Me.Frame8.Controls.Add(Me.Maximum_Velocity_2)
		Me.Frame8.Controls.Add(Me.T_Acceleration_2)
		Me.Frame8.Controls.Add(Me.T_Deceleration_2)
		Me.Frame8.Controls.Add(Me.Frame4)
		Me.Frame8.Controls.Add(Me.Label24)
		Me.Frame8.Controls.Add(Me._Label25_0)
		Me.Frame8.Controls.Add(Me.Accel_Label)
		Me.Frame8.Controls.Add(Me.Decel_Label)
		Me.Frame8.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame8.Location = New System.Drawing.Point(384, 16)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(360, 344)
		Me.Frame8.TabIndex = 30
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "Card 0 Axis 1"
		'
		'GroupBox6
		'
		Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox6.Controls.Add(Me.grp_SVON_logic_B_1)
		Me.GroupBox6.Controls.Add(Me.grp_SVON_logic_B_0)
		Me.GroupBox6.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox6.Location = New System.Drawing.Point(232, 120)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox6.Size = New System.Drawing.Size(112, 47)
		Me.GroupBox6.TabIndex = 111
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Servo On"
		'
		'grp_SVON_logic_B_1
		'
		Me.grp_SVON_logic_B_1.BackColor = System.Drawing.SystemColors.Control
		Me.grp_SVON_logic_B_1.Checked = True
		Me.grp_SVON_logic_B_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.grp_SVON_logic_B_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grp_SVON_logic_B_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_B_1.Location = New System.Drawing.Point(56, 24)
		Me.grp_SVON_logic_B_1.Name = "grp_SVON_logic_B_1"
		Me.grp_SVON_logic_B_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_B_1.Size = New System.Drawing.Size(48, 15)
		Me.grp_SVON_logic_B_1.TabIndex = 38
		Me.grp_SVON_logic_B_1.TabStop = True
		Me.grp_SVON_logic_B_1.Text = "Low"
		'
		'grp_SVON_logic_B_0
		'
		Me.grp_SVON_logic_B_0.BackColor = System.Drawing.SystemColors.Control
		Me.grp_SVON_logic_B_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.grp_SVON_logic_B_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grp_SVON_logic_B_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_B_0.Location = New System.Drawing.Point(8, 24)
		Me.grp_SVON_logic_B_0.Name = "grp_SVON_logic_B_0"
		Me.grp_SVON_logic_B_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_B_0.Size = New System.Drawing.Size(56, 15)
		Me.grp_SVON_logic_B_0.TabIndex = 37
		Me.grp_SVON_logic_B_0.TabStop = True
		Me.grp_SVON_logic_B_0.Text = "High"
		'
		'Move_Delay_2
		'
		Me.Move_Delay_2.AcceptsReturn = True
		Me.Move_Delay_2.AutoSize = False
		Me.Move_Delay_2.BackColor = System.Drawing.SystemColors.Window
		Me.Move_Delay_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Move_Delay_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Move_Delay_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Move_Delay_2.Location = New System.Drawing.Point(152, 85)
		Me.Move_Delay_2.MaxLength = 0
		Me.Move_Delay_2.Name = "Move_Delay_2"
		Me.Move_Delay_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Move_Delay_2.Size = New System.Drawing.Size(65, 22)
		Me.Move_Delay_2.TabIndex = 102
		Me.Move_Delay_2.Text = "0"
		Me.Move_Delay_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(8, 85)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(113, 19)
		Me.Label25.TabIndex = 101
		Me.Label25.Text = "Move Delay (sec) :"
		'
		'S_Acceleration_2
		'
		Me.S_Acceleration_2.AcceptsReturn = True
		Me.S_Acceleration_2.AutoSize = False
		Me.S_Acceleration_2.BackColor = System.Drawing.SystemColors.Window
		Me.S_Acceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Acceleration_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.S_Acceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Acceleration_2.Location = New System.Drawing.Point(176, 120)
		Me.S_Acceleration_2.MaxLength = 0
		Me.S_Acceleration_2.Name = "S_Acceleration_2"
		Me.S_Acceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Acceleration_2.Size = New System.Drawing.Size(48, 22)
		Me.S_Acceleration_2.TabIndex = 96
		Me.S_Acceleration_2.Text = "0.1"
		Me.S_Acceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'S_Deceleration_2
		'
		Me.S_Deceleration_2.AcceptsReturn = True
		Me.S_Deceleration_2.AutoSize = False
		Me.S_Deceleration_2.BackColor = System.Drawing.SystemColors.Window
		Me.S_Deceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Deceleration_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.S_Deceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Deceleration_2.Location = New System.Drawing.Point(176, 144)
		Me.S_Deceleration_2.MaxLength = 0
		Me.S_Deceleration_2.Name = "S_Deceleration_2"
		Me.S_Deceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Deceleration_2.Size = New System.Drawing.Size(48, 22)
		Me.S_Deceleration_2.TabIndex = 95
		Me.S_Deceleration_2.Text = "0.1"
		Me.S_Deceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(112, 120)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(105, 19)
		Me.Label9.TabIndex = 98
		Me.Label9.Text = "Sacc(pps)"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(112, 144)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(105, 20)
		Me.Label10.TabIndex = 97
		Me.Label10.Text = "Sdec(pps)"
		'
		'GroupBox2
		'
		Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox2.Controls.Add(Me.Vel_S_Curve_2)
		Me.GroupBox2.Controls.Add(Me.Vel_T_Curve_2)
		Me.GroupBox2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox2.Location = New System.Drawing.Point(232, 64)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox2.Size = New System.Drawing.Size(112, 47)
		Me.GroupBox2.TabIndex = 94
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Vel. Profile"
		'
		'Vel_S_Curve_2
		'
		Me.Vel_S_Curve_2.BackColor = System.Drawing.SystemColors.Control
		Me.Vel_S_Curve_2.Checked = True
		Me.Vel_S_Curve_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Vel_S_Curve_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Vel_S_Curve_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Vel_S_Curve_2.Location = New System.Drawing.Point(56, 24)
		Me.Vel_S_Curve_2.Name = "Vel_S_Curve_2"
		Me.Vel_S_Curve_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_S_Curve_2.Size = New System.Drawing.Size(48, 15)
		Me.Vel_S_Curve_2.TabIndex = 38
		Me.Vel_S_Curve_2.TabStop = True
		Me.Vel_S_Curve_2.Text = "S"
		'
		'Vel_T_Curve_2
		'
		Me.Vel_T_Curve_2.BackColor = System.Drawing.SystemColors.Control
		Me.Vel_T_Curve_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Vel_T_Curve_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Vel_T_Curve_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Vel_T_Curve_2.Location = New System.Drawing.Point(8, 24)
		Me.Vel_T_Curve_2.Name = "Vel_T_Curve_2"
		Me.Vel_T_Curve_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_T_Curve_2.Size = New System.Drawing.Size(40, 15)
		Me.Vel_T_Curve_2.TabIndex = 37
		Me.Vel_T_Curve_2.TabStop = True
		Me.Vel_T_Curve_2.Text = "T"
		'
		'Next_Axis_2
		'
		Me.Next_Axis_2.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Axis_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Axis_2.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Axis_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Axis_2.Location = New System.Drawing.Point(304, 216)
		Me.Next_Axis_2.Name = "Next_Axis_2"
		Me.Next_Axis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Axis_2.Size = New System.Drawing.Size(49, 38)
		Me.Next_Axis_2.TabIndex = 73
		Me.Next_Axis_2.Text = "Next Axis"
		Me.Next_Axis_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'Next_Card_2
		'
		Me.Next_Card_2.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Card_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Card_2.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Card_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Card_2.Location = New System.Drawing.Point(304, 176)
		Me.Next_Card_2.Name = "Next_Card_2"
		Me.Next_Card_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Card_2.Size = New System.Drawing.Size(49, 38)
		Me.Next_Card_2.TabIndex = 72
		Me.Next_Card_2.Text = "Next Card"
		Me.Next_Card_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Position2_1)
		Me.Frame1.Controls.Add(Me.Position2_2)
		Me.Frame1.Controls.Add(Me.Label40)
		Me.Frame1.Controls.Add(Me.Label41)
		Me.Frame1.Controls.Add(Me.Distance2)
		Me.Frame1.Controls.Add(Me.cbo_Operation_Mode_2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame1.Location = New System.Drawing.Point(8, 176)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(289, 80)
		Me.Frame1.TabIndex = 40
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Mode"
		'
		'Position2_1
		'
		Me.Position2_1.AcceptsReturn = True
		Me.Position2_1.AutoSize = False
		Me.Position2_1.BackColor = System.Drawing.SystemColors.Window
		Me.Position2_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position2_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Position2_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position2_1.Location = New System.Drawing.Point(80, 48)
		Me.Position2_1.MaxLength = 0
		Me.Position2_1.Name = "Position2_1"
		Me.Position2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position2_1.Size = New System.Drawing.Size(57, 22)
		Me.Position2_1.TabIndex = 100
		Me.Position2_1.Text = "0"
		Me.Position2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Position2_2
		'
		Me.Position2_2.AcceptsReturn = True
		Me.Position2_2.AutoSize = False
		Me.Position2_2.BackColor = System.Drawing.SystemColors.Window
		Me.Position2_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position2_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Position2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position2_2.Location = New System.Drawing.Point(216, 48)
		Me.Position2_2.MaxLength = 0
		Me.Position2_2.Name = "Position2_2"
		Me.Position2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position2_2.Size = New System.Drawing.Size(57, 22)
		Me.Position2_2.TabIndex = 97
		Me.Position2_2.Text = "0"
		Me.Position2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label40
		'
		Me.Label40.BackColor = System.Drawing.SystemColors.Control
		Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label40.Location = New System.Drawing.Point(16, 51)
		Me.Label40.Name = "Label40"
		Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label40.Size = New System.Drawing.Size(64, 20)
		Me.Label40.TabIndex = 99
		Me.Label40.Text = "Position1:"
		'
		'Label41
		'
		Me.Label41.BackColor = System.Drawing.SystemColors.Control
		Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label41.Location = New System.Drawing.Point(152, 51)
		Me.Label41.Name = "Label41"
		Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label41.Size = New System.Drawing.Size(64, 20)
		Me.Label41.TabIndex = 98
		Me.Label41.Text = "Position2:"
		'
		'Distance2
		'
		Me.Distance2.AcceptsReturn = True
		Me.Distance2.AutoSize = False
		Me.Distance2.BackColor = System.Drawing.SystemColors.Window
		Me.Distance2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Distance2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Distance2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Distance2.Location = New System.Drawing.Point(216, 18)
		Me.Distance2.MaxLength = 0
		Me.Distance2.Name = "Distance2"
		Me.Distance2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Distance2.Size = New System.Drawing.Size(58, 22)
		Me.Distance2.TabIndex = 42
		Me.Distance2.Text = "100000"
		Me.Distance2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cbo_Operation_Mode_2
		'
		Me.cbo_Operation_Mode_2.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Operation_Mode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_Operation_Mode_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Operation_Mode_2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Operation_Mode_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Operation_Mode_2.Items.AddRange(New Object() {"Absolute", "Relative"})
		Me.cbo_Operation_Mode_2.Location = New System.Drawing.Point(16, 18)
		Me.cbo_Operation_Mode_2.Name = "cbo_Operation_Mode_2"
		Me.cbo_Operation_Mode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Operation_Mode_2.Size = New System.Drawing.Size(120, 20)
		Me.cbo_Operation_Mode_2.TabIndex = 41
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(152, 21)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(65, 19)
		Me.Label1.TabIndex = 43
		Me.Label1.Text = "Distance :"
		'
		'_Frame5_1
		'
		Me._Frame5_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame5_1.Controls.Add(Me.Repeat_Mode_ON_2)
		Me._Frame5_1.Controls.Add(Me.Repeat_Mode_OFF_2)
		Me._Frame5_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame5_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._Frame5_1.Location = New System.Drawing.Point(232, 16)
		Me._Frame5_1.Name = "_Frame5_1"
		Me._Frame5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_1.Size = New System.Drawing.Size(112, 47)
		Me._Frame5_1.TabIndex = 36
		Me._Frame5_1.TabStop = False
		Me._Frame5_1.Text = "Repeat Mode"
		'
		'Repeat_Mode_ON_2
		'
		Me.Repeat_Mode_ON_2.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_ON_2.Checked = True
		Me.Repeat_Mode_ON_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_ON_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_ON_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_ON_2.Location = New System.Drawing.Point(56, 24)
		Me.Repeat_Mode_ON_2.Name = "Repeat_Mode_ON_2"
		Me.Repeat_Mode_ON_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_ON_2.Size = New System.Drawing.Size(48, 15)
		Me.Repeat_Mode_ON_2.TabIndex = 38
		Me.Repeat_Mode_ON_2.TabStop = True
		Me.Repeat_Mode_ON_2.Text = "ON"
		'
		'Repeat_Mode_OFF_2
		'
		Me.Repeat_Mode_OFF_2.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_OFF_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_OFF_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_OFF_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_OFF_2.Location = New System.Drawing.Point(8, 24)
		Me.Repeat_Mode_OFF_2.Name = "Repeat_Mode_OFF_2"
		Me.Repeat_Mode_OFF_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_OFF_2.Size = New System.Drawing.Size(40, 15)
		Me.Repeat_Mode_OFF_2.TabIndex = 37
		Me.Repeat_Mode_OFF_2.TabStop = True
		Me.Repeat_Mode_OFF_2.Text = "Off"
		'
		'Start_Velocity_2
		'
		Me.Start_Velocity_2.AcceptsReturn = True
		Me.Start_Velocity_2.AutoSize = False
		Me.Start_Velocity_2.BackColor = System.Drawing.SystemColors.Window
		Me.Start_Velocity_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Start_Velocity_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Start_Velocity_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Start_Velocity_2.Location = New System.Drawing.Point(152, 28)
		Me.Start_Velocity_2.MaxLength = 0
		Me.Start_Velocity_2.Name = "Start_Velocity_2"
		Me.Start_Velocity_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Start_Velocity_2.Size = New System.Drawing.Size(64, 22)
		Me.Start_Velocity_2.TabIndex = 34
		Me.Start_Velocity_2.Text = "100"
		Me.Start_Velocity_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Maximum_Velocity_2
		'
		Me.Maximum_Velocity_2.AcceptsReturn = True
		Me.Maximum_Velocity_2.AutoSize = False
		Me.Maximum_Velocity_2.BackColor = System.Drawing.SystemColors.Window
		Me.Maximum_Velocity_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Maximum_Velocity_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Maximum_Velocity_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Maximum_Velocity_2.Location = New System.Drawing.Point(152, 56)
		Me.Maximum_Velocity_2.MaxLength = 0
		Me.Maximum_Velocity_2.Name = "Maximum_Velocity_2"
		Me.Maximum_Velocity_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Maximum_Velocity_2.Size = New System.Drawing.Size(64, 22)
		Me.Maximum_Velocity_2.TabIndex = 33
		Me.Maximum_Velocity_2.Text = "1000"
		Me.Maximum_Velocity_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'T_Acceleration_2
		'
		Me.T_Acceleration_2.AcceptsReturn = True
		Me.T_Acceleration_2.AutoSize = False
		Me.T_Acceleration_2.BackColor = System.Drawing.SystemColors.Window
		Me.T_Acceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Acceleration_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.T_Acceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Acceleration_2.Location = New System.Drawing.Point(56, 120)
		Me.T_Acceleration_2.MaxLength = 0
		Me.T_Acceleration_2.Name = "T_Acceleration_2"
		Me.T_Acceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Acceleration_2.Size = New System.Drawing.Size(48, 22)
		Me.T_Acceleration_2.TabIndex = 32
		Me.T_Acceleration_2.Text = "0.1"
		Me.T_Acceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'T_Deceleration_2
		'
		Me.T_Deceleration_2.AcceptsReturn = True
		Me.T_Deceleration_2.AutoSize = False
		Me.T_Deceleration_2.BackColor = System.Drawing.SystemColors.Window
		Me.T_Deceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Deceleration_2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.T_Deceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Deceleration_2.Location = New System.Drawing.Point(56, 144)
		Me.T_Deceleration_2.MaxLength = 0
		Me.T_Deceleration_2.Name = "T_Deceleration_2"
		Me.T_Deceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Deceleration_2.Size = New System.Drawing.Size(48, 22)
		Me.T_Deceleration_2.TabIndex = 31
		Me.T_Deceleration_2.Text = "0.1"
		Me.T_Deceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.Label11)
		Me.Frame4.Controls.Add(Me.Label12)
		Me.Frame4.Controls.Add(Me.Label14)
		Me.Frame4.Controls.Add(Me.Label23)
		Me.Frame4.Controls.Add(Me.Label28)
		Me.Frame4.Controls.Add(Me.Label30)
		Me.Frame4.Controls.Add(Me.Label31)
		Me.Frame4.Controls.Add(Me.Label32)
		Me.Frame4.Controls.Add(Me.Label36)
		Me.Frame4.Controls.Add(Me.Label37)
		Me.Frame4.Controls.Add(Me.Label43)
		Me.Frame4.Controls.Add(Me.IO_Status_ERC2)
		Me.Frame4.Controls.Add(Me.IO_Status_INP2)
		Me.Frame4.Controls.Add(Me.IO_Status_ALM2)
		Me.Frame4.Controls.Add(Me.IO_Status_SVON2)
		Me.Frame4.Controls.Add(Me.IO_Status_RDY2)
		Me.Frame4.Controls.Add(Me.IO_Status_MSD2)
		Me.Frame4.Controls.Add(Me.IO_Status_ORG2)
		Me.Frame4.Controls.Add(Me.IO_Status_EZ2)
		Me.Frame4.Controls.Add(Me.IO_Status_PEL2)
		Me.Frame4.Controls.Add(Me.IO_Status_MEL2)
		Me.Frame4.Controls.Add(Me.IO_Status_PSD2)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame4.Location = New System.Drawing.Point(8, 256)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(344, 80)
		Me.Frame4.TabIndex = 44
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Driver Status"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(276, 56)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(32, 20)
		Me.Label11.TabIndex = 57
		Me.Label11.Text = "ERC"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(308, 56)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(32, 16)
		Me.Label12.TabIndex = 56
		Me.Label12.Text = "INP"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(180, 56)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(32, 19)
		Me.Label14.TabIndex = 55
		Me.Label14.Text = "ALM"
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(210, 56)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(40, 19)
		Me.Label23.TabIndex = 54
		Me.Label23.Text = "SVON"
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(248, 56)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(32, 20)
		Me.Label28.TabIndex = 53
		Me.Label28.Text = "RDY"
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(92, 56)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(32, 19)
		Me.Label30.TabIndex = 52
		Me.Label30.Text = "- SD"
		'
		'Label31
		'
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(124, 56)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(32, 20)
		Me.Label31.TabIndex = 51
		Me.Label31.Text = "ORG"
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.SystemColors.Control
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(160, 56)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(20, 20)
		Me.Label32.TabIndex = 50
		Me.Label32.Text = "EZ"
		'
		'Label36
		'
		Me.Label36.BackColor = System.Drawing.SystemColors.Control
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(4, 56)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(32, 19)
		Me.Label36.TabIndex = 49
		Me.Label36.Text = "+ EL"
		'
		'Label37
		'
		Me.Label37.BackColor = System.Drawing.SystemColors.Control
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(36, 56)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(32, 20)
		Me.Label37.TabIndex = 48
		Me.Label37.Text = "- EL"
		'
		'Label43
		'
		Me.Label43.BackColor = System.Drawing.SystemColors.Control
		Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label43.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label43.Location = New System.Drawing.Point(60, 56)
		Me.Label43.Name = "Label43"
		Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label43.Size = New System.Drawing.Size(32, 20)
		Me.Label43.TabIndex = 47
		Me.Label43.Text = "+ SD"
		'
		'IO_Status_ERC2
		'
		Me.IO_Status_ERC2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ERC2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ERC2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ERC2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ERC2.Location = New System.Drawing.Point(282, 24)
		Me.IO_Status_ERC2.Name = "IO_Status_ERC2"
		Me.IO_Status_ERC2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ERC2.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_ERC2.TabIndex = 46
		Me.IO_Status_ERC2.TabStop = False
		'
		'IO_Status_INP2
		'
		Me.IO_Status_INP2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_INP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_INP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_INP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_INP2.Location = New System.Drawing.Point(312, 24)
		Me.IO_Status_INP2.Name = "IO_Status_INP2"
		Me.IO_Status_INP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_INP2.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_INP2.TabIndex = 45
		Me.IO_Status_INP2.TabStop = False
		'
		'IO_Status_ALM2
		'
		Me.IO_Status_ALM2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ALM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ALM2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ALM2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ALM2.Location = New System.Drawing.Point(192, 24)
		Me.IO_Status_ALM2.Name = "IO_Status_ALM2"
		Me.IO_Status_ALM2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ALM2.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_ALM2.TabIndex = 44
		Me.IO_Status_ALM2.TabStop = False
		'
		'IO_Status_SVON2
		'
		Me.IO_Status_SVON2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_SVON2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_SVON2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_SVON2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_SVON2.Location = New System.Drawing.Point(222, 24)
		Me.IO_Status_SVON2.Name = "IO_Status_SVON2"
		Me.IO_Status_SVON2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_SVON2.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_SVON2.TabIndex = 43
		Me.IO_Status_SVON2.TabStop = False
		'
		'IO_Status_RDY2
		'
		Me.IO_Status_RDY2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_RDY2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_RDY2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_RDY2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_RDY2.Location = New System.Drawing.Point(252, 24)
		Me.IO_Status_RDY2.Name = "IO_Status_RDY2"
		Me.IO_Status_RDY2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_RDY2.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_RDY2.TabIndex = 42
		Me.IO_Status_RDY2.TabStop = False
		'
		'IO_Status_MSD2
		'
		Me.IO_Status_MSD2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_MSD2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_MSD2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_MSD2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_MSD2.Location = New System.Drawing.Point(102, 24)
		Me.IO_Status_MSD2.Name = "IO_Status_MSD2"
		Me.IO_Status_MSD2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_MSD2.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_MSD2.TabIndex = 41
		Me.IO_Status_MSD2.TabStop = False
		'
		'IO_Status_ORG2
		'
		Me.IO_Status_ORG2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ORG2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ORG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ORG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ORG2.Location = New System.Drawing.Point(132, 24)
		Me.IO_Status_ORG2.Name = "IO_Status_ORG2"
		Me.IO_Status_ORG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ORG2.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_ORG2.TabIndex = 40
		Me.IO_Status_ORG2.TabStop = False
		'
		'IO_Status_EZ2
		'
		Me.IO_Status_EZ2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_EZ2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_EZ2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_EZ2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_EZ2.Location = New System.Drawing.Point(162, 24)
		Me.IO_Status_EZ2.Name = "IO_Status_EZ2"
		Me.IO_Status_EZ2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_EZ2.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_EZ2.TabIndex = 39
		Me.IO_Status_EZ2.TabStop = False
		'
		'IO_Status_PEL2
		'
		Me.IO_Status_PEL2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_PEL2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_PEL2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_PEL2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_PEL2.Location = New System.Drawing.Point(12, 24)
		Me.IO_Status_PEL2.Name = "IO_Status_PEL2"
		Me.IO_Status_PEL2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_PEL2.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_PEL2.TabIndex = 38
		Me.IO_Status_PEL2.TabStop = False
		'
		'IO_Status_MEL2
		'
		Me.IO_Status_MEL2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_MEL2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_MEL2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_MEL2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_MEL2.Location = New System.Drawing.Point(42, 24)
		Me.IO_Status_MEL2.Name = "IO_Status_MEL2"
		Me.IO_Status_MEL2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_MEL2.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_MEL2.TabIndex = 37
		Me.IO_Status_MEL2.TabStop = False
		'
		'IO_Status_PSD2
		'
		Me.IO_Status_PSD2.BackColor = System.Drawing.Color.Black
		Me.IO_Status_PSD2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_PSD2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_PSD2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_PSD2.Location = New System.Drawing.Point(72, 24)
		Me.IO_Status_PSD2.Name = "IO_Status_PSD2"
		Me.IO_Status_PSD2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_PSD2.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_PSD2.TabIndex = 36
		Me.IO_Status_PSD2.TabStop = False
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(8, 28)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(120, 19)
		Me.Label24.TabIndex = 56
		Me.Label24.Text = "Start Velocity(pps) :"
		'
		'_Label25_0
		'
		Me._Label25_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label25_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label25_0.Location = New System.Drawing.Point(8, 56)
		Me._Label25_0.Name = "_Label25_0"
		Me._Label25_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_0.Size = New System.Drawing.Size(152, 20)
		Me._Label25_0.TabIndex = 55
		Me._Label25_0.Text = "Maximum  Velocity(pps) :"
		'
		'Accel_Label
		'
		Me.Accel_Label.BackColor = System.Drawing.SystemColors.Control
		Me.Accel_Label.Cursor = System.Windows.Forms.Cursors.Default
		Me.Accel_Label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Accel_Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Accel_Label.Location = New System.Drawing.Point(8, 120)
		Me.Accel_Label.Name = "Accel_Label"
		Me.Accel_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Accel_Label.Size = New System.Drawing.Size(105, 19)
		Me.Accel_Label.TabIndex = 54
		Me.Accel_Label.Text = "Tacc(s)"
		'
		'Decel_Label
		'
		Me.Decel_Label.BackColor = System.Drawing.SystemColors.Control
		Me.Decel_Label.Cursor = System.Windows.Forms.Cursors.Default
		Me.Decel_Label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Decel_Label.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Decel_Label.Location = New System.Drawing.Point(8, 144)
		Me.Decel_Label.Name = "Decel_Label"
		Me.Decel_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Decel_Label.Size = New System.Drawing.Size(105, 20)
		Me.Decel_Label.TabIndex = 53
		Me.Decel_Label.Text = "Tdec(s)"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.GroupBox5)
		Me.Frame6.Controls.Add(Me.Move_Delay_1)
		Me.Frame6.Controls.Add(Me.Label27)
		Me.Frame6.Controls.Add(Me.Next_Axis_1)
		Me.Frame6.Controls.Add(Me.Next_Card_1)
		Me.Frame6.Controls.Add(Me.GroupBox1)
		Me.Frame6.Controls.Add(Me.S_Deceleration_1)
		Me.Frame6.Controls.Add(Me.S_Acceleration_1)
		Me.Frame6.Controls.Add(Me.Label2)
		Me.Frame6.Controls.Add(Me.Label3)
		Me.Frame6.Controls.Add(Me.Frame7)
		Me.Frame6.Controls.Add(Me.Frame11)
		Me.Frame6.Controls.Add(Me.T_Deceleration_1)
		Me.Frame6.Controls.Add(Me.T_Acceleration_1)
		Me.Frame6.Controls.Add(Me.Maximum_Velocity_1)
		Me.Frame6.Controls.Add(Me.Start_Velocity_1)
		Me.Frame6.Controls.Add(Me.Label33)
		Me.Frame6.Controls.Add(Me.Label34)
		Me.Frame6.Controls.Add(Me._Label25_2)
		Me.Frame6.Controls.Add(Me.Label35)
		Me.Frame6.Controls.Add(Me.GroupBox7)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame6.Location = New System.Drawing.Point(16, 16)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(360, 344)
		Me.Frame6.TabIndex = 0
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Card 0 Axis 0"
		'
		'GroupBox5
		'
		Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox5.Controls.Add(Me.grp_SVON_logic_A_1)
		Me.GroupBox5.Controls.Add(Me.grp_SVON_logic_A_0)
		Me.GroupBox5.Controls.Add(Me.Label54)
		Me.GroupBox5.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox5.Location = New System.Drawing.Point(240, 120)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox5.Size = New System.Drawing.Size(112, 47)
		Me.GroupBox5.TabIndex = 109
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
		Me.grp_SVON_logic_A_1.Location = New System.Drawing.Point(56, 24)
		Me.grp_SVON_logic_A_1.Name = "grp_SVON_logic_A_1"
		Me.grp_SVON_logic_A_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_A_1.Size = New System.Drawing.Size(48, 15)
		Me.grp_SVON_logic_A_1.TabIndex = 3
		Me.grp_SVON_logic_A_1.TabStop = True
		Me.grp_SVON_logic_A_1.Text = "Low"
		'
		'grp_SVON_logic_A_0
		'
		Me.grp_SVON_logic_A_0.BackColor = System.Drawing.SystemColors.Control
		Me.grp_SVON_logic_A_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.grp_SVON_logic_A_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grp_SVON_logic_A_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grp_SVON_logic_A_0.Location = New System.Drawing.Point(8, 24)
		Me.grp_SVON_logic_A_0.Name = "grp_SVON_logic_A_0"
		Me.grp_SVON_logic_A_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grp_SVON_logic_A_0.Size = New System.Drawing.Size(56, 15)
		Me.grp_SVON_logic_A_0.TabIndex = 2
		Me.grp_SVON_logic_A_0.TabStop = True
		Me.grp_SVON_logic_A_0.Text = "High"
		'
		'Label54
		'
		Me.Label54.BackColor = System.Drawing.SystemColors.Control
		Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label54.Location = New System.Drawing.Point(36, 24)
		Me.Label54.Name = "Label54"
		Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label54.Size = New System.Drawing.Size(31, 19)
		Me.Label54.TabIndex = 4
		'
		'Move_Delay_1
		'
		Me.Move_Delay_1.AcceptsReturn = True
		Me.Move_Delay_1.AutoSize = False
		Me.Move_Delay_1.BackColor = System.Drawing.SystemColors.Window
		Me.Move_Delay_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Move_Delay_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Move_Delay_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Move_Delay_1.Location = New System.Drawing.Point(152, 85)
		Me.Move_Delay_1.MaxLength = 0
		Me.Move_Delay_1.Name = "Move_Delay_1"
		Me.Move_Delay_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Move_Delay_1.Size = New System.Drawing.Size(65, 22)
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
		Me.Label27.Location = New System.Drawing.Point(8, 85)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(113, 19)
		Me.Label27.TabIndex = 99
		Me.Label27.Text = "Move Delay (sec) :"
		'
		'Next_Axis_1
		'
		Me.Next_Axis_1.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Axis_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Axis_1.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Axis_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Axis_1.Location = New System.Drawing.Point(304, 216)
		Me.Next_Axis_1.Name = "Next_Axis_1"
		Me.Next_Axis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Axis_1.Size = New System.Drawing.Size(49, 38)
		Me.Next_Axis_1.TabIndex = 98
		Me.Next_Axis_1.Text = "Next Axis"
		Me.Next_Axis_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'Next_Card_1
		'
		Me.Next_Card_1.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Card_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Card_1.Font = New System.Drawing.Font("新細明體", 9.0!)
		Me.Next_Card_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Card_1.Location = New System.Drawing.Point(304, 176)
		Me.Next_Card_1.Name = "Next_Card_1"
		Me.Next_Card_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Card_1.Size = New System.Drawing.Size(49, 38)
		Me.Next_Card_1.TabIndex = 97
		Me.Next_Card_1.Text = "Next Card"
		Me.Next_Card_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Me.Vel_S_Curve_1)
		Me.GroupBox1.Controls.Add(Me.Vel_T_Curve_1)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox1.Location = New System.Drawing.Point(240, 64)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(112, 47)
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
		Me.Vel_S_Curve_1.Location = New System.Drawing.Point(56, 24)
		Me.Vel_S_Curve_1.Name = "Vel_S_Curve_1"
		Me.Vel_S_Curve_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_S_Curve_1.Size = New System.Drawing.Size(48, 15)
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
		Me.Vel_T_Curve_1.Location = New System.Drawing.Point(8, 24)
		Me.Vel_T_Curve_1.Name = "Vel_T_Curve_1"
		Me.Vel_T_Curve_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_T_Curve_1.Size = New System.Drawing.Size(40, 15)
		Me.Vel_T_Curve_1.TabIndex = 2
		Me.Vel_T_Curve_1.TabStop = True
		Me.Vel_T_Curve_1.Text = "T"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(36, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(31, 19)
		Me.Label5.TabIndex = 4
		'
		'S_Deceleration_1
		'
		Me.S_Deceleration_1.AcceptsReturn = True
		Me.S_Deceleration_1.AutoSize = False
		Me.S_Deceleration_1.BackColor = System.Drawing.SystemColors.Window
		Me.S_Deceleration_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Deceleration_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.S_Deceleration_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Deceleration_1.Location = New System.Drawing.Point(176, 144)
		Me.S_Deceleration_1.MaxLength = 0
		Me.S_Deceleration_1.Name = "S_Deceleration_1"
		Me.S_Deceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Deceleration_1.Size = New System.Drawing.Size(48, 22)
		Me.S_Deceleration_1.TabIndex = 93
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
		Me.S_Acceleration_1.Location = New System.Drawing.Point(176, 120)
		Me.S_Acceleration_1.MaxLength = 0
		Me.S_Acceleration_1.Name = "S_Acceleration_1"
		Me.S_Acceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Acceleration_1.Size = New System.Drawing.Size(48, 22)
		Me.S_Acceleration_1.TabIndex = 92
		Me.S_Acceleration_1.Text = "0.1"
		Me.S_Acceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(112, 144)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(105, 20)
		Me.Label2.TabIndex = 95
		Me.Label2.Text = "Sdec(pps)"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(112, 120)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(105, 19)
		Me.Label3.TabIndex = 94
		Me.Label3.Text = "Sacc(pps)"
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.Label26)
		Me.Frame7.Controls.Add(Me.Label42)
		Me.Frame7.Controls.Add(Me.Label18)
		Me.Frame7.Controls.Add(Me.Label19)
		Me.Frame7.Controls.Add(Me.Label22)
		Me.Frame7.Controls.Add(Me.Label15)
		Me.Frame7.Controls.Add(Me.Label16)
		Me.Frame7.Controls.Add(Me.Label17)
		Me.Frame7.Controls.Add(Me.Label4)
		Me.Frame7.Controls.Add(Me.Label8)
		Me.Frame7.Controls.Add(Me.Label13)
		Me.Frame7.Controls.Add(Me.IO_Status_ERC1)
		Me.Frame7.Controls.Add(Me.IO_Status_INP1)
		Me.Frame7.Controls.Add(Me.IO_Status_ALM1)
		Me.Frame7.Controls.Add(Me.IO_Status_SVON1)
		Me.Frame7.Controls.Add(Me.IO_Status_RDY1)
		Me.Frame7.Controls.Add(Me.IO_Status_MSD1)
		Me.Frame7.Controls.Add(Me.IO_Status_ORG1)
		Me.Frame7.Controls.Add(Me.IO_Status_EZ1)
		Me.Frame7.Controls.Add(Me.IO_Status_PEL1)
		Me.Frame7.Controls.Add(Me.IO_Status_MEL1)
		Me.Frame7.Controls.Add(Me.IO_Status_PSD1)
		Me.Frame7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame7.Location = New System.Drawing.Point(8, 256)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(344, 80)
		Me.Frame7.TabIndex = 14
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "Driver Status"
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(280, 56)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(32, 20)
		Me.Label26.TabIndex = 35
		Me.Label26.Text = "ERC"
		'
		'Label42
		'
		Me.Label42.BackColor = System.Drawing.SystemColors.Control
		Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label42.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label42.Location = New System.Drawing.Point(312, 56)
		Me.Label42.Name = "Label42"
		Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label42.Size = New System.Drawing.Size(32, 16)
		Me.Label42.TabIndex = 34
		Me.Label42.Text = "INP"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(184, 56)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(32, 19)
		Me.Label18.TabIndex = 33
		Me.Label18.Text = "ALM"
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(214, 56)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(40, 19)
		Me.Label19.TabIndex = 32
		Me.Label19.Text = "SVON"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(252, 56)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(32, 20)
		Me.Label22.TabIndex = 31
		Me.Label22.Text = "RDY"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(96, 56)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(32, 19)
		Me.Label15.TabIndex = 30
		Me.Label15.Text = "- SD"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(128, 56)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(32, 20)
		Me.Label16.TabIndex = 29
		Me.Label16.Text = "ORG"
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(164, 56)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(20, 20)
		Me.Label17.TabIndex = 28
		Me.Label17.Text = "EZ"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 56)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(32, 19)
		Me.Label4.TabIndex = 27
		Me.Label4.Text = "+ EL"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(40, 56)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(32, 20)
		Me.Label8.TabIndex = 26
		Me.Label8.Text = "- EL"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(64, 56)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(32, 20)
		Me.Label13.TabIndex = 25
		Me.Label13.Text = "+ SD"
		'
		'IO_Status_ERC1
		'
		Me.IO_Status_ERC1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ERC1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ERC1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ERC1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ERC1.Location = New System.Drawing.Point(286, 24)
		Me.IO_Status_ERC1.Name = "IO_Status_ERC1"
		Me.IO_Status_ERC1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ERC1.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_ERC1.TabIndex = 24
		Me.IO_Status_ERC1.TabStop = False
		'
		'IO_Status_INP1
		'
		Me.IO_Status_INP1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_INP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_INP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_INP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_INP1.Location = New System.Drawing.Point(316, 24)
		Me.IO_Status_INP1.Name = "IO_Status_INP1"
		Me.IO_Status_INP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_INP1.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_INP1.TabIndex = 23
		Me.IO_Status_INP1.TabStop = False
		'
		'IO_Status_ALM1
		'
		Me.IO_Status_ALM1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ALM1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ALM1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ALM1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ALM1.Location = New System.Drawing.Point(196, 24)
		Me.IO_Status_ALM1.Name = "IO_Status_ALM1"
		Me.IO_Status_ALM1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ALM1.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_ALM1.TabIndex = 22
		Me.IO_Status_ALM1.TabStop = False
		'
		'IO_Status_SVON1
		'
		Me.IO_Status_SVON1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_SVON1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_SVON1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_SVON1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_SVON1.Location = New System.Drawing.Point(226, 24)
		Me.IO_Status_SVON1.Name = "IO_Status_SVON1"
		Me.IO_Status_SVON1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_SVON1.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_SVON1.TabIndex = 21
		Me.IO_Status_SVON1.TabStop = False
		'
		'IO_Status_RDY1
		'
		Me.IO_Status_RDY1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_RDY1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_RDY1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_RDY1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_RDY1.Location = New System.Drawing.Point(256, 24)
		Me.IO_Status_RDY1.Name = "IO_Status_RDY1"
		Me.IO_Status_RDY1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_RDY1.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_RDY1.TabIndex = 20
		Me.IO_Status_RDY1.TabStop = False
		'
		'IO_Status_MSD1
		'
		Me.IO_Status_MSD1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_MSD1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_MSD1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_MSD1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_MSD1.Location = New System.Drawing.Point(106, 24)
		Me.IO_Status_MSD1.Name = "IO_Status_MSD1"
		Me.IO_Status_MSD1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_MSD1.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_MSD1.TabIndex = 19
		Me.IO_Status_MSD1.TabStop = False
		'
		'IO_Status_ORG1
		'
		Me.IO_Status_ORG1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ORG1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ORG1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ORG1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ORG1.Location = New System.Drawing.Point(136, 24)
		Me.IO_Status_ORG1.Name = "IO_Status_ORG1"
		Me.IO_Status_ORG1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ORG1.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_ORG1.TabIndex = 18
		Me.IO_Status_ORG1.TabStop = False
		'
		'IO_Status_EZ1
		'
		Me.IO_Status_EZ1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_EZ1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_EZ1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_EZ1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_EZ1.Location = New System.Drawing.Point(166, 24)
		Me.IO_Status_EZ1.Name = "IO_Status_EZ1"
		Me.IO_Status_EZ1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_EZ1.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_EZ1.TabIndex = 17
		Me.IO_Status_EZ1.TabStop = False
		'
		'IO_Status_PEL1
		'
		Me.IO_Status_PEL1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_PEL1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_PEL1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_PEL1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_PEL1.Location = New System.Drawing.Point(16, 24)
		Me.IO_Status_PEL1.Name = "IO_Status_PEL1"
		Me.IO_Status_PEL1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_PEL1.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_PEL1.TabIndex = 16
		Me.IO_Status_PEL1.TabStop = False
		'
		'IO_Status_MEL1
		'
		Me.IO_Status_MEL1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_MEL1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_MEL1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_MEL1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_MEL1.Location = New System.Drawing.Point(46, 24)
		Me.IO_Status_MEL1.Name = "IO_Status_MEL1"
		Me.IO_Status_MEL1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_MEL1.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_MEL1.TabIndex = 15
		Me.IO_Status_MEL1.TabStop = False
		'
		'IO_Status_PSD1
		'
		Me.IO_Status_PSD1.BackColor = System.Drawing.Color.Black
		Me.IO_Status_PSD1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_PSD1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_PSD1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_PSD1.Location = New System.Drawing.Point(76, 24)
		Me.IO_Status_PSD1.Name = "IO_Status_PSD1"
		Me.IO_Status_PSD1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_PSD1.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_PSD1.TabIndex = 14
		Me.IO_Status_PSD1.TabStop = False
		'
		'Frame11
		'
		Me.Frame11.BackColor = System.Drawing.SystemColors.Control
		Me.Frame11.Controls.Add(Me.Position1_1)
		Me.Frame11.Controls.Add(Me.Position1_2)
		Me.Frame11.Controls.Add(Me.Label38)
		Me.Frame11.Controls.Add(Me.Label39)
		Me.Frame11.Controls.Add(Me.cbo_Operation_Mode_1)
		Me.Frame11.Controls.Add(Me.Distance1)
		Me.Frame11.Controls.Add(Me.Label29)
		Me.Frame11.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Frame11.Location = New System.Drawing.Point(8, 176)
		Me.Frame11.Name = "Frame11"
		Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame11.Size = New System.Drawing.Size(289, 80)
		Me.Frame11.TabIndex = 10
		Me.Frame11.TabStop = False
		Me.Frame11.Text = "Mode"
		'
		'Position1_1
		'
		Me.Position1_1.AcceptsReturn = True
		Me.Position1_1.AutoSize = False
		Me.Position1_1.BackColor = System.Drawing.SystemColors.Window
		Me.Position1_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Position1_1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.Position1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Position1_1.Location = New System.Drawing.Point(80, 48)
		Me.Position1_1.MaxLength = 0
		Me.Position1_1.Name = "Position1_1"
		Me.Position1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position1_1.Size = New System.Drawing.Size(57, 22)
		Me.Position1_1.TabIndex = 96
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
		Me.Position1_2.Location = New System.Drawing.Point(216, 48)
		Me.Position1_2.MaxLength = 0
		Me.Position1_2.Name = "Position1_2"
		Me.Position1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Position1_2.Size = New System.Drawing.Size(57, 22)
		Me.Position1_2.TabIndex = 93
		Me.Position1_2.Text = "0"
		Me.Position1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label38
		'
		Me.Label38.BackColor = System.Drawing.SystemColors.Control
		Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(16, 51)
		Me.Label38.Name = "Label38"
		Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label38.Size = New System.Drawing.Size(64, 20)
		Me.Label38.TabIndex = 95
		Me.Label38.Text = "Position1:"
		'
		'Label39
		'
		Me.Label39.BackColor = System.Drawing.SystemColors.Control
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label39.Location = New System.Drawing.Point(152, 51)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(64, 20)
		Me.Label39.TabIndex = 94
		Me.Label39.Text = "Position2:"
		'
		'cbo_Operation_Mode_1
		'
		Me.cbo_Operation_Mode_1.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Operation_Mode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_Operation_Mode_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Operation_Mode_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Operation_Mode_1.Items.AddRange(New Object() {"Absolute", "Relative"})
		Me.cbo_Operation_Mode_1.Location = New System.Drawing.Point(16, 18)
		Me.cbo_Operation_Mode_1.Name = "cbo_Operation_Mode_1"
		Me.cbo_Operation_Mode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Operation_Mode_1.Size = New System.Drawing.Size(120, 20)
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
		Me.Distance1.Location = New System.Drawing.Point(216, 18)
		Me.Distance1.MaxLength = 0
		Me.Distance1.Name = "Distance1"
		Me.Distance1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Distance1.Size = New System.Drawing.Size(58, 22)
		Me.Distance1.TabIndex = 11
		Me.Distance1.Text = "100000"
		Me.Distance1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(152, 21)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(65, 19)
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
		Me.T_Deceleration_1.Location = New System.Drawing.Point(56, 144)
		Me.T_Deceleration_1.MaxLength = 0
		Me.T_Deceleration_1.Name = "T_Deceleration_1"
		Me.T_Deceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Deceleration_1.Size = New System.Drawing.Size(48, 22)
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
		Me.T_Acceleration_1.Location = New System.Drawing.Point(56, 120)
		Me.T_Acceleration_1.MaxLength = 0
		Me.T_Acceleration_1.Name = "T_Acceleration_1"
		Me.T_Acceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Acceleration_1.Size = New System.Drawing.Size(48, 22)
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
		Me.Maximum_Velocity_1.Location = New System.Drawing.Point(152, 56)
		Me.Maximum_Velocity_1.MaxLength = 0
		Me.Maximum_Velocity_1.Name = "Maximum_Velocity_1"
		Me.Maximum_Velocity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Maximum_Velocity_1.Size = New System.Drawing.Size(64, 22)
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
		Me.Start_Velocity_1.Location = New System.Drawing.Point(152, 24)
		Me.Start_Velocity_1.MaxLength = 0
		Me.Start_Velocity_1.Name = "Start_Velocity_1"
		Me.Start_Velocity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Start_Velocity_1.Size = New System.Drawing.Size(64, 22)
		Me.Start_Velocity_1.TabIndex = 6
		Me.Start_Velocity_1.Text = "100"
		Me.Start_Velocity_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(8, 144)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(105, 20)
		Me.Label33.TabIndex = 27
		Me.Label33.Text = "Tdec(s)"
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(8, 120)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(105, 19)
		Me.Label34.TabIndex = 26
		Me.Label34.Text = "Tacc(s)"
		'
		'_Label25_2
		'
		Me._Label25_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label25_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label25_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label25_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label25_2.Location = New System.Drawing.Point(8, 57)
		Me._Label25_2.Name = "_Label25_2"
		Me._Label25_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label25_2.Size = New System.Drawing.Size(152, 20)
		Me._Label25_2.TabIndex = 25
		Me._Label25_2.Text = "Maximum  Velocity(pps) :"
		'
		'Label35
		'
		Me.Label35.BackColor = System.Drawing.SystemColors.Control
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(8, 28)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(120, 19)
		Me.Label35.TabIndex = 24
		Me.Label35.Text = "Start Velocity(pps) :"
		'
		'GroupBox7
		'
		Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox7.Controls.Add(Me.Repeat_Mode_ON_11)
		Me.GroupBox7.Controls.Add(Me.Repeat_Mode_OFF_11)
		Me.GroupBox7.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.GroupBox7.Location = New System.Drawing.Point(240, 16)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox7.Size = New System.Drawing.Size(112, 47)
		Me.GroupBox7.TabIndex = 110
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Repeat Mode"
		'
		'Repeat_Mode_ON_11
		'
		Me.Repeat_Mode_ON_11.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_ON_11.Checked = True
		Me.Repeat_Mode_ON_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_ON_11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_ON_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_ON_11.Location = New System.Drawing.Point(56, 24)
		Me.Repeat_Mode_ON_11.Name = "Repeat_Mode_ON_11"
		Me.Repeat_Mode_ON_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_ON_11.Size = New System.Drawing.Size(48, 15)
		Me.Repeat_Mode_ON_11.TabIndex = 38
		Me.Repeat_Mode_ON_11.TabStop = True
		Me.Repeat_Mode_ON_11.Text = "ON"
		'
		'Repeat_Mode_OFF_11
		'
		Me.Repeat_Mode_OFF_11.BackColor = System.Drawing.SystemColors.Control
		Me.Repeat_Mode_OFF_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Repeat_Mode_OFF_11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Repeat_Mode_OFF_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Repeat_Mode_OFF_11.Location = New System.Drawing.Point(8, 24)
		Me.Repeat_Mode_OFF_11.Name = "Repeat_Mode_OFF_11"
		Me.Repeat_Mode_OFF_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Repeat_Mode_OFF_11.Size = New System.Drawing.Size(40, 15)
		Me.Repeat_Mode_OFF_11.TabIndex = 37
		Me.Repeat_Mode_OFF_11.TabStop = True
		Me.Repeat_Mode_OFF_11.Text = "Off"
		'
		'DBoolean2
		'
		Me.DBoolean2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.DBoolean2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DBoolean2.Cursor = System.Windows.Forms.Cursors.Default
		Me.DBoolean2.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DBoolean2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DBoolean2.Location = New System.Drawing.Point(568, 258)
		Me.DBoolean2.Name = "DBoolean2"
		Me.DBoolean2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DBoolean2.Size = New System.Drawing.Size(41, 55)
		Me.DBoolean2.TabIndex = 28
		Me.DBoolean2.TabStop = False
		'
		'DBoolean3
		'
		Me.DBoolean3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.DBoolean3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DBoolean3.Cursor = System.Windows.Forms.Cursors.Default
		Me.DBoolean3.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DBoolean3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DBoolean3.Location = New System.Drawing.Point(16, 279)
		Me.DBoolean3.Name = "DBoolean3"
		Me.DBoolean3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DBoolean3.Size = New System.Drawing.Size(225, 20)
		Me.DBoolean3.TabIndex = 58
		Me.DBoolean3.TabStop = False
		'
		'Close_Renamed
		'
		Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
		Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Close_Renamed.Location = New System.Drawing.Point(648, 368)
		Me.Close_Renamed.Name = "Close_Renamed"
		Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Close_Renamed.Size = New System.Drawing.Size(96, 24)
		Me.Close_Renamed.TabIndex = 102
		Me.Close_Renamed.Text = "Close"
		Me.Close_Renamed.Visible = False
		'
		'Save_Config
		'
		Me.Save_Config.BackColor = System.Drawing.SystemColors.Control
		Me.Save_Config.Cursor = System.Windows.Forms.Cursors.Default
		Me.Save_Config.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Save_Config.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Save_Config.Location = New System.Drawing.Point(648, 568)
		Me.Save_Config.Name = "Save_Config"
		Me.Save_Config.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Save_Config.Size = New System.Drawing.Size(96, 40)
		Me.Save_Config.TabIndex = 101
		Me.Save_Config.Text = "Save"
		'
		'btnClearPlots
		'
		Me.btnClearPlots.BackColor = System.Drawing.SystemColors.Control
		Me.btnClearPlots.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnClearPlots.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnClearPlots.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnClearPlots.Location = New System.Drawing.Point(648, 512)
		Me.btnClearPlots.Name = "btnClearPlots"
		Me.btnClearPlots.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnClearPlots.Size = New System.Drawing.Size(96, 40)
		Me.btnClearPlots.TabIndex = 103
		Me.btnClearPlots.Text = "ClearPlots"
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.SystemColors.Control
		Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button2.Location = New System.Drawing.Point(648, 456)
		Me.Button2.Name = "Button2"
		Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button2.Size = New System.Drawing.Size(96, 40)
		Me.Button2.TabIndex = 107
		Me.Button2.Text = "Axis1 Reset"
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
		Me.Button1.Size = New System.Drawing.Size(96, 40)
		Me.Button1.TabIndex = 108
		Me.Button1.Text = "Axis0 Reset"
		'
		'twoaxisoperate32
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.AutoScroll = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(754, 626)
		Me.ControlBox = False
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.btnClearPlots)
		Me.Controls.Add(Me.Close_Renamed)
		Me.Controls.Add(Me.Save_Config)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame8)
		Me.Controls.Add(Me.Frame6)
		Me.Controls.Add(Me.DBoolean2)
		Me.Controls.Add(Me.DBoolean3)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(260, 0)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "twoaxisoperate32"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "8132 Two-Axis Operation"
		Me.Frame3.ResumeLayout(False)
		CType(Me.DChart1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame9.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.Frame10.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		Me.Frame12.ResumeLayout(False)
		Me.Frame8.ResumeLayout(False)
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me._Frame5_1.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me.Frame11.ResumeLayout(False)
		Me.GroupBox7.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
