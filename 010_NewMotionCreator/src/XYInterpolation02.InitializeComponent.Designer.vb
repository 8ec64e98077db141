Option Strict Off
Option Explicit On

Partial Class XYInterpolation02
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(XYInterpolation02))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmd_GO_DOWN = New System.Windows.Forms.Button
		Me.cmd_STOP = New System.Windows.Forms.Button
		Me.cmd_GO_UP = New System.Windows.Forms.Button
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.Command_Position_2 = New System.Windows.Forms.TextBox
		Me.Command_Position_1 = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Label6 = New System.Windows.Forms.Label
		Me.Pos_Center_X = New System.Windows.Forms.TextBox
		Me.Pos_Center_Y = New System.Windows.Forms.TextBox
		Me.Text18 = New System.Windows.Forms.TextBox
		Me.Text19 = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Start_Velocity = New System.Windows.Forms.TextBox
		Me.Text21 = New System.Windows.Forms.TextBox
		Me.Text22 = New System.Windows.Forms.TextBox
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Maximum_Velocity = New System.Windows.Forms.TextBox
		Me.T_Acceleration = New System.Windows.Forms.TextBox
		Me.T_Deceleration = New System.Windows.Forms.TextBox
		Me.Text24 = New System.Windows.Forms.TextBox
		Me.Text25 = New System.Windows.Forms.TextBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.cbo_Operation_Mode_1 = New System.Windows.Forms.ComboBox
		Me.Text17 = New System.Windows.Forms.TextBox
		Me.btnClearPlots = New System.Windows.Forms.Button
		Me.Close_Renamed = New System.Windows.Forms.Button
		Me.Save_Config = New System.Windows.Forms.Button
		Me.cbo_Operation_Mode = New System.Windows.Forms.ComboBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Vel_S_Curve = New System.Windows.Forms.RadioButton
		Me.Vel_T_Curve = New System.Windows.Forms.RadioButton
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.S_Acceleration = New System.Windows.Forms.TextBox
		Me.S_Deceleration = New System.Windows.Forms.TextBox
		Me.TextBox5 = New System.Windows.Forms.TextBox
		Me.TextBox6 = New System.Windows.Forms.TextBox
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.DIR_CCW = New System.Windows.Forms.RadioButton
		Me.DIR_CW = New System.Windows.Forms.RadioButton
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.Show_Vel_2 = New System.Windows.Forms.TextBox
		Me.Show_Vel_1 = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.Distance2 = New System.Windows.Forms.TextBox
		Me.Distance1 = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.DXYGraph1 = New AxDBGRAPHLib.AxDXYGraph
		Me.XY_Move_Def = New System.Windows.Forms.Button
		Me.X_Move_UP = New System.Windows.Forms.Button
		Me.X_Move_DOWN = New System.Windows.Forms.Button
		Me.Y_Move_UP = New System.Windows.Forms.Button
		Me.Y_Move_DOWN = New System.Windows.Forms.Button
		Me.XY_Enlargement = New System.Windows.Forms.Button
		Me.XY_Reduce = New System.Windows.Forms.Button
		Me.Next_Card = New System.Windows.Forms.Button
		Me.Show_Vel_20 = New System.Windows.Forms.TextBox
		Me.TextBox9 = New System.Windows.Forms.TextBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Text3 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame4.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		CType(Me.DXYGraph1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmd_GO_DOWN
		'
		Me.cmd_GO_DOWN.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_DOWN.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_DOWN.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
		Me.cmd_GO_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_DOWN.Location = New System.Drawing.Point(560, 552)
		Me.cmd_GO_DOWN.Name = "cmd_GO_DOWN"
		Me.cmd_GO_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_DOWN.Size = New System.Drawing.Size(64, 38)
		Me.cmd_GO_DOWN.TabIndex = 142
		Me.cmd_GO_DOWN.Text = "-  >>"
		'
		'cmd_STOP
		'
		Me.cmd_STOP.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_STOP.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_STOP.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
		Me.cmd_STOP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_STOP.Location = New System.Drawing.Point(491, 552)
		Me.cmd_STOP.Name = "cmd_STOP"
		Me.cmd_STOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_STOP.Size = New System.Drawing.Size(64, 38)
		Me.cmd_STOP.TabIndex = 141
		Me.cmd_STOP.Text = "STOP"
		'
		'cmd_GO_UP
		'
		Me.cmd_GO_UP.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_GO_UP.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_GO_UP.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
		Me.cmd_GO_UP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_GO_UP.Location = New System.Drawing.Point(416, 552)
		Me.cmd_GO_UP.Name = "cmd_GO_UP"
		Me.cmd_GO_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_GO_UP.Size = New System.Drawing.Size(64, 38)
		Me.cmd_GO_UP.TabIndex = 140
		Me.cmd_GO_UP.Text = "<<  +"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.Command_Position_2)
		Me.Frame4.Controls.Add(Me.Command_Position_1)
		Me.Frame4.Controls.Add(Me.Label4)
		Me.Frame4.Controls.Add(Me.Label5)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Frame4.Location = New System.Drawing.Point(424, 336)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.TabIndex = 22
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Current Position"
		'
		'Command_Position_2
		'
		Me.Command_Position_2.AcceptsReturn = True
		Me.Command_Position_2.AutoSize = False
		Me.Command_Position_2.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_2.Enabled = False
		Me.Command_Position_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_2.Location = New System.Drawing.Point(96, 55)
		Me.Command_Position_2.MaxLength = 0
		Me.Command_Position_2.Name = "Command_Position_2"
		Me.Command_Position_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_2.Size = New System.Drawing.Size(81, 23)
		Me.Command_Position_2.TabIndex = 24
		Me.Command_Position_2.Text = "0"
		Me.Command_Position_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Command_Position_1
		'
		Me.Command_Position_1.AcceptsReturn = True
		Me.Command_Position_1.AutoSize = False
		Me.Command_Position_1.BackColor = System.Drawing.SystemColors.Window
		Me.Command_Position_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Command_Position_1.Enabled = False
		Me.Command_Position_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Command_Position_1.Location = New System.Drawing.Point(96, 18)
		Me.Command_Position_1.MaxLength = 0
		Me.Command_Position_1.Name = "Command_Position_1"
		Me.Command_Position_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command_Position_1.Size = New System.Drawing.Size(81, 24)
		Me.Command_Position_1.TabIndex = 23
		Me.Command_Position_1.Text = "0"
		Me.Command_Position_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 23)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(72, 20)
		Me.Label4.TabIndex = 26
		Me.Label4.Text = "Position X :"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 58)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(72, 29)
		Me.Label5.TabIndex = 25
		Me.Label5.Text = "Position Y :"
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(16, 176)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(48, 16)
		Me.Label6.TabIndex = 29
		Me.Label6.Text = "x1000"
		'
		'Pos_Center_X
		'
		Me.Pos_Center_X.AcceptsReturn = True
		Me.Pos_Center_X.AutoSize = False
		Me.Pos_Center_X.BackColor = System.Drawing.SystemColors.Window
		Me.Pos_Center_X.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Pos_Center_X.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Pos_Center_X.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Pos_Center_X.Location = New System.Drawing.Point(96, 28)
		Me.Pos_Center_X.MaxLength = 0
		Me.Pos_Center_X.Name = "Pos_Center_X"
		Me.Pos_Center_X.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pos_Center_X.Size = New System.Drawing.Size(49, 23)
		Me.Pos_Center_X.TabIndex = 18
		Me.Pos_Center_X.Text = "1000"
		Me.Pos_Center_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Pos_Center_Y
		'
		Me.Pos_Center_Y.AcceptsReturn = True
		Me.Pos_Center_Y.AutoSize = False
		Me.Pos_Center_Y.BackColor = System.Drawing.SystemColors.Window
		Me.Pos_Center_Y.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Pos_Center_Y.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Pos_Center_Y.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Pos_Center_Y.Location = New System.Drawing.Point(96, 55)
		Me.Pos_Center_Y.MaxLength = 0
		Me.Pos_Center_Y.Name = "Pos_Center_Y"
		Me.Pos_Center_Y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pos_Center_Y.Size = New System.Drawing.Size(49, 23)
		Me.Pos_Center_Y.TabIndex = 17
		Me.Pos_Center_Y.Text = "0"
		Me.Pos_Center_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Text18
		'
		Me.Text18.AcceptsReturn = True
		Me.Text18.AutoSize = False
		Me.Text18.BackColor = System.Drawing.SystemColors.Control
		Me.Text18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text18.Enabled = False
		Me.Text18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text18.ForeColor = System.Drawing.SystemColors.WindowFrame
		Me.Text18.Location = New System.Drawing.Point(8, 28)
		Me.Text18.MaxLength = 0
		Me.Text18.Name = "Text18"
		Me.Text18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text18.Size = New System.Drawing.Size(81, 23)
		Me.Text18.TabIndex = 15
		Me.Text18.Text = "Center X :"
		'
		'Text19
		'
		Me.Text19.AcceptsReturn = True
		Me.Text19.AutoSize = False
		Me.Text19.BackColor = System.Drawing.SystemColors.Control
		Me.Text19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text19.Enabled = False
		Me.Text19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text19.ForeColor = System.Drawing.SystemColors.WindowFrame
		Me.Text19.Location = New System.Drawing.Point(8, 55)
		Me.Text19.MaxLength = 0
		Me.Text19.Name = "Text19"
		Me.Text19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text19.Size = New System.Drawing.Size(81, 23)
		Me.Text19.TabIndex = 14
		Me.Text19.Text = "Center Y :"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Pos_Center_X)
		Me.Frame1.Controls.Add(Me.Pos_Center_Y)
		Me.Frame1.Controls.Add(Me.Text18)
		Me.Frame1.Controls.Add(Me.Text19)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame1.Location = New System.Drawing.Point(584, 48)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(153, 88)
		Me.Frame1.TabIndex = 12
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Pos/Dist(pulse)"
		'
		'Start_Velocity
		'
		Me.Start_Velocity.AcceptsReturn = True
		Me.Start_Velocity.AutoSize = False
		Me.Start_Velocity.BackColor = System.Drawing.SystemColors.Window
		Me.Start_Velocity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Start_Velocity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Start_Velocity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Start_Velocity.Location = New System.Drawing.Point(96, 28)
		Me.Start_Velocity.MaxLength = 0
		Me.Start_Velocity.Name = "Start_Velocity"
		Me.Start_Velocity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Start_Velocity.Size = New System.Drawing.Size(49, 23)
		Me.Start_Velocity.TabIndex = 11
		Me.Start_Velocity.Text = "10"
		Me.Start_Velocity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Text21
		'
		Me.Text21.AcceptsReturn = True
		Me.Text21.AutoSize = False
		Me.Text21.BackColor = System.Drawing.SystemColors.Control
		Me.Text21.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text21.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text21.Enabled = False
		Me.Text21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text21.ForeColor = System.Drawing.SystemColors.WindowFrame
		Me.Text21.Location = New System.Drawing.Point(8, 28)
		Me.Text21.MaxLength = 0
		Me.Text21.Name = "Text21"
		Me.Text21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text21.Size = New System.Drawing.Size(81, 23)
		Me.Text21.TabIndex = 8
		Me.Text21.Text = "Str_Vel :"
		'
		'Text22
		'
		Me.Text22.AcceptsReturn = True
		Me.Text22.AutoSize = False
		Me.Text22.BackColor = System.Drawing.SystemColors.Control
		Me.Text22.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text22.Enabled = False
		Me.Text22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text22.ForeColor = System.Drawing.SystemColors.WindowFrame
		Me.Text22.Location = New System.Drawing.Point(8, 55)
		Me.Text22.MaxLength = 0
		Me.Text22.Name = "Text22"
		Me.Text22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text22.Size = New System.Drawing.Size(81, 23)
		Me.Text22.TabIndex = 7
		Me.Text22.Text = "Max_Vel :"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.Maximum_Velocity)
		Me.Frame2.Controls.Add(Me.Start_Velocity)
		Me.Frame2.Controls.Add(Me.Text21)
		Me.Frame2.Controls.Add(Me.Text22)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame2.Location = New System.Drawing.Point(424, 48)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(153, 88)
		Me.Frame2.TabIndex = 5
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Velocity(RPM)"
		'
		'Maximum_Velocity
		'
		Me.Maximum_Velocity.AcceptsReturn = True
		Me.Maximum_Velocity.AutoSize = False
		Me.Maximum_Velocity.BackColor = System.Drawing.SystemColors.Window
		Me.Maximum_Velocity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Maximum_Velocity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Maximum_Velocity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Maximum_Velocity.Location = New System.Drawing.Point(96, 56)
		Me.Maximum_Velocity.MaxLength = 0
		Me.Maximum_Velocity.Name = "Maximum_Velocity"
		Me.Maximum_Velocity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Maximum_Velocity.Size = New System.Drawing.Size(49, 23)
		Me.Maximum_Velocity.TabIndex = 12
		Me.Maximum_Velocity.Text = "1000"
		Me.Maximum_Velocity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'T_Acceleration
		'
		Me.T_Acceleration.AcceptsReturn = True
		Me.T_Acceleration.AutoSize = False
		Me.T_Acceleration.BackColor = System.Drawing.SystemColors.Window
		Me.T_Acceleration.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Acceleration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.T_Acceleration.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Acceleration.Location = New System.Drawing.Point(96, 18)
		Me.T_Acceleration.MaxLength = 0
		Me.T_Acceleration.Name = "T_Acceleration"
		Me.T_Acceleration.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Acceleration.Size = New System.Drawing.Size(49, 24)
		Me.T_Acceleration.TabIndex = 4
		Me.T_Acceleration.Text = "0.5"
		Me.T_Acceleration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'T_Deceleration
		'
		Me.T_Deceleration.AcceptsReturn = True
		Me.T_Deceleration.AutoSize = False
		Me.T_Deceleration.BackColor = System.Drawing.SystemColors.Window
		Me.T_Deceleration.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.T_Deceleration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.T_Deceleration.ForeColor = System.Drawing.SystemColors.WindowText
		Me.T_Deceleration.Location = New System.Drawing.Point(96, 46)
		Me.T_Deceleration.MaxLength = 0
		Me.T_Deceleration.Name = "T_Deceleration"
		Me.T_Deceleration.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.T_Deceleration.Size = New System.Drawing.Size(49, 23)
		Me.T_Deceleration.TabIndex = 3
		Me.T_Deceleration.Text = "0.5"
		Me.T_Deceleration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Text24
		'
		Me.Text24.AcceptsReturn = True
		Me.Text24.AutoSize = False
		Me.Text24.BackColor = System.Drawing.SystemColors.Control
		Me.Text24.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text24.Enabled = False
		Me.Text24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text24.ForeColor = System.Drawing.SystemColors.WindowFrame
		Me.Text24.Location = New System.Drawing.Point(8, 21)
		Me.Text24.MaxLength = 0
		Me.Text24.Name = "Text24"
		Me.Text24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text24.Size = New System.Drawing.Size(81, 23)
		Me.Text24.TabIndex = 2
		Me.Text24.Text = "Tacc:"
		'
		'Text25
		'
		Me.Text25.AcceptsReturn = True
		Me.Text25.AutoSize = False
		Me.Text25.BackColor = System.Drawing.SystemColors.Control
		Me.Text25.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text25.Enabled = False
		Me.Text25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text25.ForeColor = System.Drawing.SystemColors.WindowFrame
		Me.Text25.Location = New System.Drawing.Point(8, 46)
		Me.Text25.MaxLength = 0
		Me.Text25.Name = "Text25"
		Me.Text25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text25.Size = New System.Drawing.Size(81, 23)
		Me.Text25.TabIndex = 1
		Me.Text25.Text = "Tdec :"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.T_Acceleration)
		Me.Frame3.Controls.Add(Me.T_Deceleration)
		Me.Frame3.Controls.Add(Me.Text24)
		Me.Frame3.Controls.Add(Me.Text25)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame3.Location = New System.Drawing.Point(424, 144)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(153, 84)
		Me.Frame3.TabIndex = 0
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Time(sec) "
		'
		'cbo_Operation_Mode_1
		'
		Me.cbo_Operation_Mode_1.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Operation_Mode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_Operation_Mode_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbo_Operation_Mode_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Operation_Mode_1.ItemHeight = 12
		Me.cbo_Operation_Mode_1.Items.AddRange(New Object() {"Absolute", "Relative"})
		Me.cbo_Operation_Mode_1.Location = New System.Drawing.Point(216, 56)
		Me.cbo_Operation_Mode_1.Name = "cbo_Operation_Mode_1"
		Me.cbo_Operation_Mode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Operation_Mode_1.Size = New System.Drawing.Size(97, 20)
		Me.cbo_Operation_Mode_1.TabIndex = 20
		'
		'Text17
		'
		Me.Text17.AcceptsReturn = True
		Me.Text17.AutoSize = False
		Me.Text17.BackColor = System.Drawing.SystemColors.Control
		Me.Text17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text17.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text17.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Text17.Location = New System.Drawing.Point(160, 56)
		Me.Text17.MaxLength = 0
		Me.Text17.Name = "Text17"
		Me.Text17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text17.Size = New System.Drawing.Size(49, 23)
		Me.Text17.TabIndex = 19
		Me.Text17.Text = "Mode :"
		'
		'btnClearPlots
		'
		Me.btnClearPlots.BackColor = System.Drawing.SystemColors.Control
		Me.btnClearPlots.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnClearPlots.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnClearPlots.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnClearPlots.Location = New System.Drawing.Point(24, 112)
		Me.btnClearPlots.Name = "btnClearPlots"
		Me.btnClearPlots.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnClearPlots.Size = New System.Drawing.Size(42, 48)
		Me.btnClearPlots.TabIndex = 106
		Me.btnClearPlots.Text = "Clr"
		'
		'Close_Renamed
		'
		Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
		Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Close_Renamed.Location = New System.Drawing.Point(640, 544)
		Me.Close_Renamed.Name = "Close_Renamed"
		Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Close_Renamed.Size = New System.Drawing.Size(96, 44)
		Me.Close_Renamed.TabIndex = 105
		Me.Close_Renamed.Text = "Close"
		'
		'Save_Config
		'
		Me.Save_Config.BackColor = System.Drawing.SystemColors.Control
		Me.Save_Config.Cursor = System.Windows.Forms.Cursors.Default
		Me.Save_Config.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Save_Config.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Save_Config.Location = New System.Drawing.Point(640, 488)
		Me.Save_Config.Name = "Save_Config"
		Me.Save_Config.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Save_Config.Size = New System.Drawing.Size(96, 44)
		Me.Save_Config.TabIndex = 104
		Me.Save_Config.Text = "Save Config"
		'
		'cbo_Operation_Mode
		'
		Me.cbo_Operation_Mode.BackColor = System.Drawing.SystemColors.Window
		Me.cbo_Operation_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbo_Operation_Mode.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbo_Operation_Mode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbo_Operation_Mode.Items.AddRange(New Object() {"Linear Interpolated Motion", "Circular interpolation Motion"})
		Me.cbo_Operation_Mode.Location = New System.Drawing.Point(8, 24)
		Me.cbo_Operation_Mode.Name = "cbo_Operation_Mode"
		Me.cbo_Operation_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbo_Operation_Mode.Size = New System.Drawing.Size(304, 20)
		Me.cbo_Operation_Mode.TabIndex = 107
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Me.Vel_S_Curve)
		Me.GroupBox1.Controls.Add(Me.Vel_T_Curve)
		Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox1.Location = New System.Drawing.Point(424, 8)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(152, 40)
		Me.GroupBox1.TabIndex = 108
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Vel. Profile"
		'
		'Vel_S_Curve
		'
		Me.Vel_S_Curve.BackColor = System.Drawing.SystemColors.Control
		Me.Vel_S_Curve.Checked = True
		Me.Vel_S_Curve.Cursor = System.Windows.Forms.Cursors.Default
		Me.Vel_S_Curve.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Vel_S_Curve.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Vel_S_Curve.Location = New System.Drawing.Point(80, 16)
		Me.Vel_S_Curve.Name = "Vel_S_Curve"
		Me.Vel_S_Curve.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_S_Curve.Size = New System.Drawing.Size(48, 15)
		Me.Vel_S_Curve.TabIndex = 3
		Me.Vel_S_Curve.TabStop = True
		Me.Vel_S_Curve.Text = "S"
		'
		'Vel_T_Curve
		'
		Me.Vel_T_Curve.BackColor = System.Drawing.SystemColors.Control
		Me.Vel_T_Curve.Cursor = System.Windows.Forms.Cursors.Default
		Me.Vel_T_Curve.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Vel_T_Curve.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Vel_T_Curve.Location = New System.Drawing.Point(8, 16)
		Me.Vel_T_Curve.Name = "Vel_T_Curve"
		Me.Vel_T_Curve.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Vel_T_Curve.Size = New System.Drawing.Size(40, 15)
		Me.Vel_T_Curve.TabIndex = 2
		Me.Vel_T_Curve.TabStop = True
		Me.Vel_T_Curve.Text = "T"
		'
		'GroupBox2
		'
		Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox2.Controls.Add(Me.S_Acceleration)
		Me.GroupBox2.Controls.Add(Me.S_Deceleration)
		Me.GroupBox2.Controls.Add(Me.TextBox5)
		Me.GroupBox2.Controls.Add(Me.TextBox6)
		Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox2.Location = New System.Drawing.Point(584, 144)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox2.Size = New System.Drawing.Size(153, 84)
		Me.GroupBox2.TabIndex = 133
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Time(sec) "
		'
		'S_Acceleration
		'
		Me.S_Acceleration.AcceptsReturn = True
		Me.S_Acceleration.AutoSize = False
		Me.S_Acceleration.BackColor = System.Drawing.SystemColors.Window
		Me.S_Acceleration.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Acceleration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.S_Acceleration.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Acceleration.Location = New System.Drawing.Point(96, 17)
		Me.S_Acceleration.MaxLength = 0
		Me.S_Acceleration.Name = "S_Acceleration"
		Me.S_Acceleration.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Acceleration.Size = New System.Drawing.Size(49, 24)
		Me.S_Acceleration.TabIndex = 6
		Me.S_Acceleration.Text = "0.5"
		Me.S_Acceleration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'S_Deceleration
		'
		Me.S_Deceleration.AcceptsReturn = True
		Me.S_Deceleration.AutoSize = False
		Me.S_Deceleration.BackColor = System.Drawing.SystemColors.Window
		Me.S_Deceleration.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.S_Deceleration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.S_Deceleration.ForeColor = System.Drawing.SystemColors.WindowText
		Me.S_Deceleration.Location = New System.Drawing.Point(96, 45)
		Me.S_Deceleration.MaxLength = 0
		Me.S_Deceleration.Name = "S_Deceleration"
		Me.S_Deceleration.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.S_Deceleration.Size = New System.Drawing.Size(49, 23)
		Me.S_Deceleration.TabIndex = 5
		Me.S_Deceleration.Text = "0.5"
		Me.S_Deceleration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextBox5
		'
		Me.TextBox5.AcceptsReturn = True
		Me.TextBox5.AutoSize = False
		Me.TextBox5.BackColor = System.Drawing.SystemColors.Control
		Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox5.Enabled = False
		Me.TextBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox5.ForeColor = System.Drawing.SystemColors.WindowFrame
		Me.TextBox5.Location = New System.Drawing.Point(8, 21)
		Me.TextBox5.MaxLength = 0
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox5.Size = New System.Drawing.Size(81, 23)
		Me.TextBox5.TabIndex = 2
		Me.TextBox5.Text = "Sacc:"
		'
		'TextBox6
		'
		Me.TextBox6.AcceptsReturn = True
		Me.TextBox6.AutoSize = False
		Me.TextBox6.BackColor = System.Drawing.SystemColors.Control
		Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox6.Enabled = False
		Me.TextBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox6.ForeColor = System.Drawing.SystemColors.WindowFrame
		Me.TextBox6.Location = New System.Drawing.Point(8, 46)
		Me.TextBox6.MaxLength = 0
		Me.TextBox6.Name = "TextBox6"
		Me.TextBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox6.Size = New System.Drawing.Size(81, 23)
		Me.TextBox6.TabIndex = 1
		Me.TextBox6.Text = "Sdec :"
		'
		'GroupBox3
		'
		Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox3.Controls.Add(Me.DIR_CCW)
		Me.GroupBox3.Controls.Add(Me.DIR_CW)
		Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox3.Location = New System.Drawing.Point(584, 8)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox3.Size = New System.Drawing.Size(152, 40)
		Me.GroupBox3.TabIndex = 134
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "DIR"
		'
		'DIR_CCW
		'
		Me.DIR_CCW.BackColor = System.Drawing.SystemColors.Control
		Me.DIR_CCW.Checked = True
		Me.DIR_CCW.Cursor = System.Windows.Forms.Cursors.Default
		Me.DIR_CCW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DIR_CCW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DIR_CCW.Location = New System.Drawing.Point(80, 16)
		Me.DIR_CCW.Name = "DIR_CCW"
		Me.DIR_CCW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DIR_CCW.Size = New System.Drawing.Size(56, 15)
		Me.DIR_CCW.TabIndex = 3
		Me.DIR_CCW.TabStop = True
		Me.DIR_CCW.Text = "CCW"
		'
		'DIR_CW
		'
		Me.DIR_CW.BackColor = System.Drawing.SystemColors.Control
		Me.DIR_CW.Cursor = System.Windows.Forms.Cursors.Default
		Me.DIR_CW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DIR_CW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DIR_CW.Location = New System.Drawing.Point(8, 16)
		Me.DIR_CW.Name = "DIR_CW"
		Me.DIR_CW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DIR_CW.Size = New System.Drawing.Size(48, 15)
		Me.DIR_CW.TabIndex = 2
		Me.DIR_CW.TabStop = True
		Me.DIR_CW.Text = "CW"
		'
		'GroupBox4
		'
		Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox4.Controls.Add(Me.Show_Vel_2)
		Me.GroupBox4.Controls.Add(Me.Show_Vel_1)
		Me.GroupBox4.Controls.Add(Me.Label1)
		Me.GroupBox4.Controls.Add(Me.Label8)
		Me.GroupBox4.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.GroupBox4.Location = New System.Drawing.Point(424, 440)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox4.TabIndex = 135
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Current Velocity"
		'
		'Show_Vel_2
		'
		Me.Show_Vel_2.AcceptsReturn = True
		Me.Show_Vel_2.AutoSize = False
		Me.Show_Vel_2.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_2.Enabled = False
		Me.Show_Vel_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_2.Location = New System.Drawing.Point(96, 55)
		Me.Show_Vel_2.MaxLength = 0
		Me.Show_Vel_2.Name = "Show_Vel_2"
		Me.Show_Vel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_2.Size = New System.Drawing.Size(81, 23)
		Me.Show_Vel_2.TabIndex = 24
		Me.Show_Vel_2.Text = "0"
		Me.Show_Vel_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Show_Vel_1
		'
		Me.Show_Vel_1.AcceptsReturn = True
		Me.Show_Vel_1.AutoSize = False
		Me.Show_Vel_1.BackColor = System.Drawing.SystemColors.Window
		Me.Show_Vel_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_1.Enabled = False
		Me.Show_Vel_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Show_Vel_1.Location = New System.Drawing.Point(96, 18)
		Me.Show_Vel_1.MaxLength = 0
		Me.Show_Vel_1.Name = "Show_Vel_1"
		Me.Show_Vel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_1.Size = New System.Drawing.Size(81, 24)
		Me.Show_Vel_1.TabIndex = 23
		Me.Show_Vel_1.Text = "0"
		Me.Show_Vel_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 23)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(72, 20)
		Me.Label1.TabIndex = 26
		Me.Label1.Text = "Velocity X :"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 58)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(72, 29)
		Me.Label8.TabIndex = 25
		Me.Label8.Text = "Velocity Y :"
		'
		'GroupBox5
		'
		Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox5.Controls.Add(Me.Distance2)
		Me.GroupBox5.Controls.Add(Me.Distance1)
		Me.GroupBox5.Controls.Add(Me.Label9)
		Me.GroupBox5.Controls.Add(Me.Label10)
		Me.GroupBox5.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.GroupBox5.Location = New System.Drawing.Point(424, 232)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox5.TabIndex = 136
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Distance"
		'
		'Distance2
		'
		Me.Distance2.AcceptsReturn = True
		Me.Distance2.AutoSize = False
		Me.Distance2.BackColor = System.Drawing.SystemColors.Window
		Me.Distance2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Distance2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Distance2.Location = New System.Drawing.Point(96, 56)
		Me.Distance2.MaxLength = 0
		Me.Distance2.Name = "Distance2"
		Me.Distance2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Distance2.Size = New System.Drawing.Size(81, 23)
		Me.Distance2.TabIndex = 24
		Me.Distance2.Text = "0"
		Me.Distance2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Distance1
		'
		Me.Distance1.AcceptsReturn = True
		Me.Distance1.AutoSize = False
		Me.Distance1.BackColor = System.Drawing.SystemColors.Window
		Me.Distance1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Distance1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Distance1.Location = New System.Drawing.Point(96, 18)
		Me.Distance1.MaxLength = 0
		Me.Distance1.Name = "Distance1"
		Me.Distance1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Distance1.Size = New System.Drawing.Size(81, 24)
		Me.Distance1.TabIndex = 23
		Me.Distance1.Text = "0"
		Me.Distance1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 23)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(80, 20)
		Me.Label9.TabIndex = 26
		Me.Label9.Text = "Distance X :"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(8, 58)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(80, 29)
		Me.Label10.TabIndex = 25
		Me.Label10.Text = "Distance Y :"
		'
		'DXYGraph1
		'
		Me.DXYGraph1.Enabled = True
		Me.DXYGraph1.Location = New System.Drawing.Point(8, 192)
		Me.DXYGraph1.Name = "DXYGraph1"
		Me.DXYGraph1.OcxState = CType(resources.GetObject("DXYGraph1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.DXYGraph1.Size = New System.Drawing.Size(400, 400)
		Me.DXYGraph1.TabIndex = 137
		'
		'XY_Move_Def
		'
		Me.XY_Move_Def.BackColor = System.Drawing.SystemColors.Control
		Me.XY_Move_Def.Cursor = System.Windows.Forms.Cursors.Default
		Me.XY_Move_Def.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.XY_Move_Def.ForeColor = System.Drawing.SystemColors.ControlText
		Me.XY_Move_Def.Location = New System.Drawing.Point(288, 120)
		Me.XY_Move_Def.Name = "XY_Move_Def"
		Me.XY_Move_Def.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.XY_Move_Def.Size = New System.Drawing.Size(25, 29)
		Me.XY_Move_Def.TabIndex = 158
		Me.XY_Move_Def.Text = "0"
		'
		'X_Move_UP
		'
		Me.X_Move_UP.BackColor = System.Drawing.SystemColors.Control
		Me.X_Move_UP.Cursor = System.Windows.Forms.Cursors.Default
		Me.X_Move_UP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.X_Move_UP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.X_Move_UP.Location = New System.Drawing.Point(336, 120)
		Me.X_Move_UP.Name = "X_Move_UP"
		Me.X_Move_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.X_Move_UP.Size = New System.Drawing.Size(25, 29)
		Me.X_Move_UP.TabIndex = 157
		Me.X_Move_UP.Text = "+"
		'
		'X_Move_DOWN
		'
		Me.X_Move_DOWN.BackColor = System.Drawing.SystemColors.Control
		Me.X_Move_DOWN.Cursor = System.Windows.Forms.Cursors.Default
		Me.X_Move_DOWN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.X_Move_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.X_Move_DOWN.Location = New System.Drawing.Point(240, 120)
		Me.X_Move_DOWN.Name = "X_Move_DOWN"
		Me.X_Move_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.X_Move_DOWN.Size = New System.Drawing.Size(25, 29)
		Me.X_Move_DOWN.TabIndex = 156
		Me.X_Move_DOWN.Text = "-"
		'
		'Y_Move_UP
		'
		Me.Y_Move_UP.BackColor = System.Drawing.SystemColors.Control
		Me.Y_Move_UP.Cursor = System.Windows.Forms.Cursors.Default
		Me.Y_Move_UP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Y_Move_UP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Y_Move_UP.Location = New System.Drawing.Point(288, 85)
		Me.Y_Move_UP.Name = "Y_Move_UP"
		Me.Y_Move_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Y_Move_UP.Size = New System.Drawing.Size(25, 29)
		Me.Y_Move_UP.TabIndex = 155
		Me.Y_Move_UP.Text = "+"
		'
		'Y_Move_DOWN
		'
		Me.Y_Move_DOWN.BackColor = System.Drawing.SystemColors.Control
		Me.Y_Move_DOWN.Cursor = System.Windows.Forms.Cursors.Default
		Me.Y_Move_DOWN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Y_Move_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Y_Move_DOWN.Location = New System.Drawing.Point(288, 160)
		Me.Y_Move_DOWN.Name = "Y_Move_DOWN"
		Me.Y_Move_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Y_Move_DOWN.Size = New System.Drawing.Size(25, 29)
		Me.Y_Move_DOWN.TabIndex = 154
		Me.Y_Move_DOWN.Text = "-"
		'
		'XY_Enlargement
		'
		Me.XY_Enlargement.BackColor = System.Drawing.SystemColors.Control
		Me.XY_Enlargement.Cursor = System.Windows.Forms.Cursors.Default
		Me.XY_Enlargement.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.XY_Enlargement.ForeColor = System.Drawing.SystemColors.ControlText
		Me.XY_Enlargement.Location = New System.Drawing.Point(80, 112)
		Me.XY_Enlargement.Name = "XY_Enlargement"
		Me.XY_Enlargement.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.XY_Enlargement.Size = New System.Drawing.Size(42, 48)
		Me.XY_Enlargement.TabIndex = 153
		Me.XY_Enlargement.Text = "+"
		'
		'XY_Reduce
		'
		Me.XY_Reduce.BackColor = System.Drawing.SystemColors.Control
		Me.XY_Reduce.Cursor = System.Windows.Forms.Cursors.Default
		Me.XY_Reduce.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.XY_Reduce.ForeColor = System.Drawing.SystemColors.ControlText
		Me.XY_Reduce.Location = New System.Drawing.Point(136, 112)
		Me.XY_Reduce.Name = "XY_Reduce"
		Me.XY_Reduce.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.XY_Reduce.Size = New System.Drawing.Size(42, 48)
		Me.XY_Reduce.TabIndex = 152
		Me.XY_Reduce.Text = "-"
		'
		'Next_Card
		'
		Me.Next_Card.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Card.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Card.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
		Me.Next_Card.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Card.Location = New System.Drawing.Point(640, 432)
		Me.Next_Card.Name = "Next_Card"
		Me.Next_Card.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Card.Size = New System.Drawing.Size(96, 44)
		Me.Next_Card.TabIndex = 159
		Me.Next_Card.Text = "Next Card"
		'
		'Show_Vel_20
		'
		Me.Show_Vel_20.AcceptsReturn = True
		Me.Show_Vel_20.AutoSize = False
		Me.Show_Vel_20.BackColor = System.Drawing.SystemColors.Control
		Me.Show_Vel_20.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Show_Vel_20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Show_Vel_20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Show_Vel_20.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Show_Vel_20.Location = New System.Drawing.Point(80, 88)
		Me.Show_Vel_20.MaxLength = 0
		Me.Show_Vel_20.Name = "Show_Vel_20"
		Me.Show_Vel_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Show_Vel_20.Size = New System.Drawing.Size(48, 23)
		Me.Show_Vel_20.TabIndex = 163
		Me.Show_Vel_20.Text = "Axis 1"
		'
		'TextBox9
		'
		Me.TextBox9.AcceptsReturn = True
		Me.TextBox9.AutoSize = False
		Me.TextBox9.BackColor = System.Drawing.SystemColors.Control
		Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TextBox9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.TextBox9.ForeColor = System.Drawing.SystemColors.Highlight
		Me.TextBox9.Location = New System.Drawing.Point(80, 56)
		Me.TextBox9.MaxLength = 0
		Me.TextBox9.Name = "TextBox9"
		Me.TextBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox9.Size = New System.Drawing.Size(48, 23)
		Me.TextBox9.TabIndex = 162
		Me.TextBox9.Text = "Axis 0"
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.AutoSize = False
		Me.Text2.BackColor = System.Drawing.SystemColors.Control
		Me.Text2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Text2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Text2.Location = New System.Drawing.Point(8, 56)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(64, 23)
		Me.Text2.TabIndex = 160
		Me.Text2.Text = "Horizontal : "
		'
		'Text3
		'
		Me.Text3.AcceptsReturn = True
		Me.Text3.AutoSize = False
		Me.Text3.BackColor = System.Drawing.SystemColors.Control
		Me.Text3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
		Me.Text3.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Text3.Location = New System.Drawing.Point(8, 88)
		Me.Text3.MaxLength = 0
		Me.Text3.Name = "Text3"
		Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text3.Size = New System.Drawing.Size(64, 23)
		Me.Text3.TabIndex = 161
		Me.Text3.Text = "Vertical :"
		Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(376, 600)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(48, 16)
		Me.Label2.TabIndex = 164
		Me.Label2.Text = "x1000"
		'
		'XYInterpolation02
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.AutoScroll = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(754, 626)
		Me.ControlBox = False
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Show_Vel_20)
		Me.Controls.Add(Me.TextBox9)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.Text3)
		Me.Controls.Add(Me.Text17)
		Me.Controls.Add(Me.Next_Card)
		Me.Controls.Add(Me.XY_Move_Def)
		Me.Controls.Add(Me.X_Move_UP)
		Me.Controls.Add(Me.X_Move_DOWN)
		Me.Controls.Add(Me.Y_Move_UP)
		Me.Controls.Add(Me.Y_Move_DOWN)
		Me.Controls.Add(Me.XY_Enlargement)
		Me.Controls.Add(Me.XY_Reduce)
		Me.Controls.Add(Me.GroupBox5)
		Me.Controls.Add(Me.GroupBox4)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.cbo_Operation_Mode)
		Me.Controls.Add(Me.btnClearPlots)
		Me.Controls.Add(Me.Close_Renamed)
		Me.Controls.Add(Me.Save_Config)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.cbo_Operation_Mode_1)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.DXYGraph1)
		Me.Controls.Add(Me.cmd_STOP)
		Me.Controls.Add(Me.cmd_GO_UP)
		Me.Controls.Add(Me.cmd_GO_DOWN)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(260, 0)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "XYInterpolation02"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "8102 XY-Interpolation"
		Me.Frame4.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox5.ResumeLayout(False)
		CType(Me.DXYGraph1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
