Partial Class Operate64
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Operate64))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame12 = New System.Windows.Forms.GroupBox()
        Me.Show_Vel = New System.Windows.Forms.TextBox()
        Me.CMD_Show_Vel = New System.Windows.Forms.Button()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me.Frame11 = New System.Windows.Forms.GroupBox()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me._Frame5_1 = New System.Windows.Forms.GroupBox()
        Me.CMDClearINT = New System.Windows.Forms.Button()
        Me.Text3_2 = New System.Windows.Forms.TextBox()
        Me.Text3_1 = New System.Windows.Forms.TextBox()
        Me.Text3_0 = New System.Windows.Forms.TextBox()
        Me._Label4_2 = New System.Windows.Forms.Label()
        Me._Label4_1 = New System.Windows.Forms.Label()
        Me._Label4_3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me.Set_Position_Bn = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Text5_3 = New System.Windows.Forms.TextBox()
        Me.Text5_2 = New System.Windows.Forms.TextBox()
        Me.Text5_1 = New System.Windows.Forms.TextBox()
        Me.Command_Position = New System.Windows.Forms.TextBox()
        Me._Label2_8 = New System.Windows.Forms.Label()
        Me._Label2_7 = New System.Windows.Forms.Label()
        Me._Label2_6 = New System.Windows.Forms.Label()
        Me._Label2_5 = New System.Windows.Forms.Label()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.DBoolean4 = New AxADUILib.AxDBoolean()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_7 = New System.Windows.Forms.Label()
        Me._Label1_8 = New System.Windows.Forms.Label()
        Me._Label1_9 = New System.Windows.Forms.Label()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.CMD_Speed_Profile = New System.Windows.Forms.Button()
        Me.Move_Delay = New System.Windows.Forms.TextBox()
        Me.S_Deceleration = New System.Windows.Forms.TextBox()
        Me.S_Acceleration = New System.Windows.Forms.TextBox()
        Me.T_Deceleration = New System.Windows.Forms.TextBox()
        Me.T_Acceleration = New System.Windows.Forms.TextBox()
        Me.Maximum_Velocity = New System.Windows.Forms.TextBox()
        Me.Start_Velocity = New System.Windows.Forms.TextBox()
        Me.grp_Fix_speed_flag = New System.Windows.Forms.GroupBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.grp_Fix_speed_flag_0 = New System.Windows.Forms.RadioButton()
        Me.grp_Fix_speed_flag_1 = New System.Windows.Forms.RadioButton()
        Me._Label1_12 = New System.Windows.Forms.Label()
        Me._Label1_13 = New System.Windows.Forms.Label()
        Me.Decel_Label = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Accel_Label = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me._Frame6_1 = New System.Windows.Forms.GroupBox()
        Me.DBoolean2 = New AxADUILib.AxDBoolean()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.CMD_P_change = New System.Windows.Forms.Button()
        Me.CMD_V_Change = New System.Windows.Forms.Button()
        Me.grp_SVON_logic = New System.Windows.Forms.GroupBox()
        Me.grp_SVON_logic_1 = New System.Windows.Forms.RadioButton()
        Me.grp_SVON_logic_0 = New System.Windows.Forms.RadioButton()
        Me.Play_Key2 = New System.Windows.Forms.Label()
        Me.Play_Key1 = New System.Windows.Forms.Label()
        Me.DBoolean3 = New AxADUILib.AxDBoolean()
        Me._Frame4_0 = New System.Windows.Forms.GroupBox()
        Me.DBoolean1 = New AxADUILib.AxDBoolean()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Distance = New System.Windows.Forms.TextBox()
        Me.Position1 = New System.Windows.Forms.TextBox()
        Me.Position2 = New System.Windows.Forms.TextBox()
        Me.grp_Single_axis_move_profile = New System.Windows.Forms.GroupBox()
        Me.grp_Single_axis_move_profile_1 = New System.Windows.Forms.RadioButton()
        Me.grp_Single_axis_move_profile_0 = New System.Windows.Forms.RadioButton()
        Me.grp_Single_axis_move_repeat_mode = New System.Windows.Forms.GroupBox()
        Me.grp_Single_axis_move_repeat_mode_1 = New System.Windows.Forms.RadioButton()
        Me.grp_Single_axis_move_repeat_mode_0 = New System.Windows.Forms.RadioButton()
        Me._Label2_0 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me._Label1_10 = New System.Windows.Forms.Label()
        Me.Next_Card = New System.Windows.Forms.Button()
        Me.Next_Axis = New System.Windows.Forms.Button()
        Me.Close_Renamed = New System.Windows.Forms.Button()
        Me.Save_Config = New System.Windows.Forms.Button()
        Me.Operate_Card_Label = New System.Windows.Forms.Label()
        Me.Operate_Axis_Label = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ErrorDetectOff = New System.Windows.Forms.Button()
        Me.ErrorDetect = New System.Windows.Forms.TextBox()
        Me.ErrorDetectSet = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BN_SetCurity_Code = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.Frame12.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me._Frame5_1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame9.SuspendLayout()
        CType(Me.DBoolean4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame8.SuspendLayout()
        Me.grp_Fix_speed_flag.SuspendLayout()
        Me._Frame6_1.SuspendLayout()
        CType(Me.DBoolean2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.grp_SVON_logic.SuspendLayout()
        CType(Me.DBoolean3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame4_0.SuspendLayout()
        CType(Me.DBoolean1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Single_axis_move_profile.SuspendLayout()
        Me.grp_Single_axis_move_repeat_mode.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.Show_Vel)
        Me.Frame12.Controls.Add(Me.CMD_Show_Vel)
        Me.Frame12.Controls.Add(Me._Label3_0)
        Me.Frame12.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame12.Location = New System.Drawing.Point(16, 520)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(184, 88)
        Me.Frame12.TabIndex = 75
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Velocity"
        '
        'Show_Vel
        '
        Me.Show_Vel.AcceptsReturn = True
        Me.Show_Vel.AutoSize = False
        Me.Show_Vel.BackColor = System.Drawing.SystemColors.Window
        Me.Show_Vel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Show_Vel.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Show_Vel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Show_Vel.Location = New System.Drawing.Point(16, 24)
        Me.Show_Vel.MaxLength = 0
        Me.Show_Vel.Name = "Show_Vel"
        Me.Show_Vel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Show_Vel.Size = New System.Drawing.Size(118, 24)
        Me.Show_Vel.TabIndex = 82
        Me.Show_Vel.Text = "0"
        '
        'CMD_Show_Vel
        '
        Me.CMD_Show_Vel.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_Show_Vel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_Show_Vel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Show_Vel.Location = New System.Drawing.Point(16, 56)
        Me.CMD_Show_Vel.Name = "CMD_Show_Vel"
        Me.CMD_Show_Vel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_Show_Vel.Size = New System.Drawing.Size(152, 24)
        Me.CMD_Show_Vel.TabIndex = 77
        Me.CMD_Show_Vel.Text = "Show Curve"
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_0.Location = New System.Drawing.Point(136, 32)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(36, 22)
        Me._Label3_0.TabIndex = 76
        Me._Label3_0.Text = "(PPS)"
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.Text7)
        Me.Frame11.Controls.Add(Me._Frame5_1)
        Me.Frame11.Controls.Add(Me.Label5)
        Me.Frame11.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame11.Location = New System.Drawing.Point(16, 320)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(184, 202)
        Me.Frame11.TabIndex = 66
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Axis Status"
        '
        'Text7
        '
        Me.Text7.AcceptsReturn = True
        Me.Text7.AutoSize = False
        Me.Text7.BackColor = System.Drawing.SystemColors.Window
        Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text7.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Text7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text7.Location = New System.Drawing.Point(104, 23)
        Me.Text7.MaxLength = 0
        Me.Text7.Name = "Text7"
        Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text7.Size = New System.Drawing.Size(63, 22)
        Me.Text7.TabIndex = 89
        Me.Text7.Text = "0"
        '
        '_Frame5_1
        '
        Me._Frame5_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame5_1.Controls.Add(Me.CMDClearINT)
        Me._Frame5_1.Controls.Add(Me.Text3_2)
        Me._Frame5_1.Controls.Add(Me.Text3_1)
        Me._Frame5_1.Controls.Add(Me.Text3_0)
        Me._Frame5_1.Controls.Add(Me._Label4_2)
        Me._Frame5_1.Controls.Add(Me._Label4_1)
        Me._Frame5_1.Controls.Add(Me._Label4_3)
        Me._Frame5_1.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame5_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame5_1.Location = New System.Drawing.Point(10, 46)
        Me._Frame5_1.Name = "_Frame5_1"
        Me._Frame5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_1.Size = New System.Drawing.Size(158, 149)
        Me._Frame5_1.TabIndex = 67
        Me._Frame5_1.TabStop = False
        Me._Frame5_1.Text = "INT Status"
        '
        'CMDClearINT
        '
        Me.CMDClearINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMDClearINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMDClearINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMDClearINT.Location = New System.Drawing.Point(34, 111)
        Me.CMDClearINT.Name = "CMDClearINT"
        Me.CMDClearINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMDClearINT.Size = New System.Drawing.Size(65, 31)
        Me.CMDClearINT.TabIndex = 81
        Me.CMDClearINT.Text = "Clear"
        '
        'Text3_2
        '
        Me.Text3_2.AcceptsReturn = True
        Me.Text3_2.AutoSize = False
        Me.Text3_2.BackColor = System.Drawing.SystemColors.Window
        Me.Text3_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3_2.Enabled = False
        Me.Text3_2.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Text3_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3_2.Location = New System.Drawing.Point(88, 16)
        Me.Text3_2.MaxLength = 0
        Me.Text3_2.Name = "Text3_2"
        Me.Text3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3_2.Size = New System.Drawing.Size(49, 26)
        Me.Text3_2.TabIndex = 70
        Me.Text3_2.Text = "0"
        '
        'Text3_1
        '
        Me.Text3_1.AcceptsReturn = True
        Me.Text3_1.AutoSize = False
        Me.Text3_1.BackColor = System.Drawing.SystemColors.Window
        Me.Text3_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3_1.Enabled = False
        Me.Text3_1.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Text3_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3_1.Location = New System.Drawing.Point(88, 46)
        Me.Text3_1.MaxLength = 0
        Me.Text3_1.Name = "Text3_1"
        Me.Text3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3_1.Size = New System.Drawing.Size(49, 26)
        Me.Text3_1.TabIndex = 69
        Me.Text3_1.Text = "0"
        '
        'Text3_0
        '
        Me.Text3_0.AcceptsReturn = True
        Me.Text3_0.AutoSize = False
        Me.Text3_0.BackColor = System.Drawing.SystemColors.Window
        Me.Text3_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3_0.Enabled = False
        Me.Text3_0.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Text3_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3_0.Location = New System.Drawing.Point(88, 76)
        Me.Text3_0.MaxLength = 0
        Me.Text3_0.Name = "Text3_0"
        Me.Text3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3_0.Size = New System.Drawing.Size(49, 26)
        Me.Text3_0.TabIndex = 68
        Me.Text3_0.Text = "0"
        '
        '_Label4_2
        '
        Me._Label4_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_2.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_2.Location = New System.Drawing.Point(6, 78)
        Me._Label4_2.Name = "_Label4_2"
        Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_2.Size = New System.Drawing.Size(69, 19)
        Me._Label4_2.TabIndex = 73
        Me._Label4_2.Text = "INT. Count="
        '
        '_Label4_1
        '
        Me._Label4_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_1.Location = New System.Drawing.Point(6, 51)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_1.Size = New System.Drawing.Size(90, 18)
        Me._Label4_1.TabIndex = 72
        Me._Label4_1.Text = "Error INT (HEX)"
        '
        '_Label4_3
        '
        Me._Label4_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_3.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_3.Location = New System.Drawing.Point(6, 23)
        Me._Label4_3.Name = "_Label4_3"
        Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_3.Size = New System.Drawing.Size(87, 16)
        Me._Label4_3.TabIndex = 71
        Me._Label4_3.Text = "Event INT(HEX)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(20, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(91, 20)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Motion status:"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Text6)
        Me.Frame3.Controls.Add(Me.Set_Position_Bn)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame3.Location = New System.Drawing.Point(16, 184)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(183, 64)
        Me.Frame3.TabIndex = 63
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Set Position"
        '
        'Text6
        '
        Me.Text6.AcceptsReturn = True
        Me.Text6.AutoSize = False
        Me.Text6.BackColor = System.Drawing.SystemColors.Window
        Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text6.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text6.Location = New System.Drawing.Point(62, 24)
        Me.Text6.MaxLength = 0
        Me.Text6.Name = "Text6"
        Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text6.Size = New System.Drawing.Size(59, 27)
        Me.Text6.TabIndex = 87
        Me.Text6.Text = "0"
        '
        'Set_Position_Bn
        '
        Me.Set_Position_Bn.BackColor = System.Drawing.SystemColors.Control
        Me.Set_Position_Bn.Cursor = System.Windows.Forms.Cursors.Default
        Me.Set_Position_Bn.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Set_Position_Bn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Set_Position_Bn.Location = New System.Drawing.Point(124, 16)
        Me.Set_Position_Bn.Name = "Set_Position_Bn"
        Me.Set_Position_Bn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Set_Position_Bn.Size = New System.Drawing.Size(53, 38)
        Me.Set_Position_Bn.TabIndex = 64
        Me.Set_Position_Bn.Text = "Set Position"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(57, 20)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "Position :"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Text5_3)
        Me.Frame2.Controls.Add(Me.Text5_2)
        Me.Frame2.Controls.Add(Me.Text5_1)
        Me.Frame2.Controls.Add(Me.Command_Position)
        Me.Frame2.Controls.Add(Me._Label2_8)
        Me.Frame2.Controls.Add(Me._Label2_7)
        Me.Frame2.Controls.Add(Me._Label2_6)
        Me.Frame2.Controls.Add(Me._Label2_5)
        Me.Frame2.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(16, 46)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(184, 138)
        Me.Frame2.TabIndex = 58
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Position Status"
        '
        'Text5_3
        '
        Me.Text5_3.AcceptsReturn = True
        Me.Text5_3.AutoSize = False
        Me.Text5_3.BackColor = System.Drawing.SystemColors.Window
        Me.Text5_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5_3.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Text5_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5_3.Location = New System.Drawing.Point(78, 112)
        Me.Text5_3.MaxLength = 0
        Me.Text5_3.Name = "Text5_3"
        Me.Text5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5_3.Size = New System.Drawing.Size(95, 21)
        Me.Text5_3.TabIndex = 86
        Me.Text5_3.Text = "0"
        '
        'Text5_2
        '
        Me.Text5_2.AcceptsReturn = True
        Me.Text5_2.AutoSize = False
        Me.Text5_2.BackColor = System.Drawing.SystemColors.Window
        Me.Text5_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5_2.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Text5_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5_2.Location = New System.Drawing.Point(78, 80)
        Me.Text5_2.MaxLength = 0
        Me.Text5_2.Name = "Text5_2"
        Me.Text5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5_2.Size = New System.Drawing.Size(95, 22)
        Me.Text5_2.TabIndex = 85
        Me.Text5_2.Text = "0"
        '
        'Text5_1
        '
        Me.Text5_1.AcceptsReturn = True
        Me.Text5_1.AutoSize = False
        Me.Text5_1.BackColor = System.Drawing.SystemColors.Window
        Me.Text5_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text5_1.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Text5_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text5_1.Location = New System.Drawing.Point(78, 48)
        Me.Text5_1.MaxLength = 0
        Me.Text5_1.Name = "Text5_1"
        Me.Text5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text5_1.Size = New System.Drawing.Size(95, 22)
        Me.Text5_1.TabIndex = 84
        Me.Text5_1.Text = "0"
        '
        'Command_Position
        '
        Me.Command_Position.AcceptsReturn = True
        Me.Command_Position.AutoSize = False
        Me.Command_Position.BackColor = System.Drawing.SystemColors.Window
        Me.Command_Position.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Command_Position.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Command_Position.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Command_Position.Location = New System.Drawing.Point(78, 16)
        Me.Command_Position.MaxLength = 0
        Me.Command_Position.Name = "Command_Position"
        Me.Command_Position.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command_Position.Size = New System.Drawing.Size(95, 22)
        Me.Command_Position.TabIndex = 83
        Me.Command_Position.Text = "0"
        '
        '_Label2_8
        '
        Me._Label2_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_8.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label2_8.Location = New System.Drawing.Point(12, 24)
        Me._Label2_8.Name = "_Label2_8"
        Me._Label2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_8.Size = New System.Drawing.Size(61, 18)
        Me._Label2_8.TabIndex = 62
        Me._Label2_8.Text = "Command ="
        '
        '_Label2_7
        '
        Me._Label2_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_7.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label2_7.Location = New System.Drawing.Point(12, 56)
        Me._Label2_7.Name = "_Label2_7"
        Me._Label2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_7.Size = New System.Drawing.Size(61, 19)
        Me._Label2_7.TabIndex = 61
        Me._Label2_7.Text = "Feedback ="
        '
        '_Label2_6
        '
        Me._Label2_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_6.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label2_6.Location = New System.Drawing.Point(12, 80)
        Me._Label2_6.Name = "_Label2_6"
        Me._Label2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_6.Size = New System.Drawing.Size(61, 19)
        Me._Label2_6.TabIndex = 60
        Me._Label2_6.Text = "Pos Error ="
        '
        '_Label2_5
        '
        Me._Label2_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_5.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label2_5.Location = New System.Drawing.Point(12, 112)
        Me._Label2_5.Name = "_Label2_5"
        Me._Label2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_5.Size = New System.Drawing.Size(61, 18)
        Me._Label2_5.TabIndex = 59
        Me._Label2_5.Text = "Target Pos="
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.DBoolean4)
        Me.Frame9.Controls.Add(Me._Label1_0)
        Me.Frame9.Controls.Add(Me._Label1_1)
        Me.Frame9.Controls.Add(Me._Label1_2)
        Me.Frame9.Controls.Add(Me._Label1_3)
        Me.Frame9.Controls.Add(Me._Label1_4)
        Me.Frame9.Controls.Add(Me._Label1_5)
        Me.Frame9.Controls.Add(Me._Label1_6)
        Me.Frame9.Controls.Add(Me._Label1_7)
        Me.Frame9.Controls.Add(Me._Label1_8)
        Me.Frame9.Controls.Add(Me._Label1_9)
        Me.Frame9.Controls.Add(Me._Label3_1)
        Me.Frame9.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame9.Location = New System.Drawing.Point(624, 47)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(112, 358)
        Me.Frame9.TabIndex = 43
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "I/O Status"
        '
        'DBoolean4
        '
        Me.DBoolean4.ContainingControl = Me
        Me.DBoolean4.Enabled = True
        Me.DBoolean4.Location = New System.Drawing.Point(16, 24)
        Me.DBoolean4.Name = "DBoolean4"
        Me.DBoolean4.OcxState = CType(resources.GetObject("DBoolean4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean4.Size = New System.Drawing.Size(25, 329)
        Me.DBoolean4.TabIndex = 96
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(44, 25)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(47, 20)
        Me._Label1_0.TabIndex = 54
        Me._Label1_0.Text = "RDY"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(44, 60)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(47, 20)
        Me._Label1_1.TabIndex = 53
        Me._Label1_1.Text = "ALM"
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(44, 92)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(47, 20)
        Me._Label1_2.TabIndex = 52
        Me._Label1_2.Text = "+EL"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(44, 125)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(47, 19)
        Me._Label1_3.TabIndex = 51
        Me._Label1_3.Text = "-EL"
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(44, 159)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(47, 20)
        Me._Label1_4.TabIndex = 50
        Me._Label1_4.Text = "ORG"
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(44, 194)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(47, 19)
        Me._Label1_5.TabIndex = 49
        Me._Label1_5.Text = "ERC"
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_6.Location = New System.Drawing.Point(44, 228)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(47, 20)
        Me._Label1_6.TabIndex = 48
        Me._Label1_6.Text = "EZ"
        '
        '_Label1_7
        '
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_7.Location = New System.Drawing.Point(44, 261)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(47, 19)
        Me._Label1_7.TabIndex = 47
        Me._Label1_7.Text = "CMP"
        '
        '_Label1_8
        '
        Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_8.Location = New System.Drawing.Point(44, 295)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(47, 20)
        Me._Label1_8.TabIndex = 46
        Me._Label1_8.Text = "SD"
        '
        '_Label1_9
        '
        Me._Label1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_9.Location = New System.Drawing.Point(44, 330)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(47, 20)
        Me._Label1_9.TabIndex = 45
        Me._Label1_9.Text = "INP"
        '
        '_Label3_1
        '
        Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_1.Location = New System.Drawing.Point(26, 332)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_1.Size = New System.Drawing.Size(25, 20)
        Me._Label3_1.TabIndex = 44
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.CMD_Speed_Profile)
        Me.Frame8.Controls.Add(Me.Move_Delay)
        Me.Frame8.Controls.Add(Me.S_Deceleration)
        Me.Frame8.Controls.Add(Me.S_Acceleration)
        Me.Frame8.Controls.Add(Me.T_Deceleration)
        Me.Frame8.Controls.Add(Me.T_Acceleration)
        Me.Frame8.Controls.Add(Me.Maximum_Velocity)
        Me.Frame8.Controls.Add(Me.Start_Velocity)
        Me.Frame8.Controls.Add(Me.grp_Fix_speed_flag)
        Me.Frame8.Controls.Add(Me._Label1_12)
        Me.Frame8.Controls.Add(Me._Label1_13)
        Me.Frame8.Controls.Add(Me.Decel_Label)
        Me.Frame8.Controls.Add(Me.Label27)
        Me.Frame8.Controls.Add(Me.Accel_Label)
        Me.Frame8.Controls.Add(Me.Label25)
        Me.Frame8.Controls.Add(Me.Label24)
        Me.Frame8.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame8.Location = New System.Drawing.Point(208, 258)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(408, 201)
        Me.Frame8.TabIndex = 11
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Motion Parameters"
        '
        'CMD_Speed_Profile
        '
        Me.CMD_Speed_Profile.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_Speed_Profile.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_Speed_Profile.Enabled = False
        Me.CMD_Speed_Profile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_Speed_Profile.Location = New System.Drawing.Point(264, 24)
        Me.CMD_Speed_Profile.Name = "CMD_Speed_Profile"
        Me.CMD_Speed_Profile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_Speed_Profile.Size = New System.Drawing.Size(112, 40)
        Me.CMD_Speed_Profile.TabIndex = 80
        Me.CMD_Speed_Profile.Text = "Show Speed_Profile"
        '
        'Move_Delay
        '
        Me.Move_Delay.AcceptsReturn = True
        Me.Move_Delay.AutoSize = False
        Me.Move_Delay.BackColor = System.Drawing.SystemColors.Window
        Me.Move_Delay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Move_Delay.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Move_Delay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Move_Delay.Location = New System.Drawing.Point(168, 125)
        Me.Move_Delay.MaxLength = 0
        Me.Move_Delay.Name = "Move_Delay"
        Me.Move_Delay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Move_Delay.Size = New System.Drawing.Size(64, 22)
        Me.Move_Delay.TabIndex = 36
        Me.Move_Delay.Text = "0"
        '
        'S_Deceleration
        '
        Me.S_Deceleration.AcceptsReturn = True
        Me.S_Deceleration.AutoSize = False
        Me.S_Deceleration.BackColor = System.Drawing.SystemColors.Window
        Me.S_Deceleration.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S_Deceleration.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.S_Deceleration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S_Deceleration.Location = New System.Drawing.Point(312, 99)
        Me.S_Deceleration.MaxLength = 0
        Me.S_Deceleration.Name = "S_Deceleration"
        Me.S_Deceleration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_Deceleration.Size = New System.Drawing.Size(64, 22)
        Me.S_Deceleration.TabIndex = 35
        Me.S_Deceleration.Text = "0"
        '
        'S_Acceleration
        '
        Me.S_Acceleration.AcceptsReturn = True
        Me.S_Acceleration.AutoSize = False
        Me.S_Acceleration.BackColor = System.Drawing.SystemColors.Window
        Me.S_Acceleration.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S_Acceleration.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.S_Acceleration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S_Acceleration.Location = New System.Drawing.Point(312, 76)
        Me.S_Acceleration.MaxLength = 0
        Me.S_Acceleration.Name = "S_Acceleration"
        Me.S_Acceleration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_Acceleration.Size = New System.Drawing.Size(64, 22)
        Me.S_Acceleration.TabIndex = 34
        Me.S_Acceleration.Text = "0"
        '
        'T_Deceleration
        '
        Me.T_Deceleration.AcceptsReturn = True
        Me.T_Deceleration.AutoSize = False
        Me.T_Deceleration.BackColor = System.Drawing.SystemColors.Window
        Me.T_Deceleration.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Deceleration.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.T_Deceleration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Deceleration.Location = New System.Drawing.Point(168, 99)
        Me.T_Deceleration.MaxLength = 0
        Me.T_Deceleration.Name = "T_Deceleration"
        Me.T_Deceleration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Deceleration.Size = New System.Drawing.Size(64, 22)
        Me.T_Deceleration.TabIndex = 33
        Me.T_Deceleration.Text = "0"
        '
        'T_Acceleration
        '
        Me.T_Acceleration.AcceptsReturn = True
        Me.T_Acceleration.AutoSize = False
        Me.T_Acceleration.BackColor = System.Drawing.SystemColors.Window
        Me.T_Acceleration.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Acceleration.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.T_Acceleration.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Acceleration.Location = New System.Drawing.Point(168, 76)
        Me.T_Acceleration.MaxLength = 0
        Me.T_Acceleration.Name = "T_Acceleration"
        Me.T_Acceleration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Acceleration.Size = New System.Drawing.Size(64, 22)
        Me.T_Acceleration.TabIndex = 32
        Me.T_Acceleration.Text = "0"
        '
        'Maximum_Velocity
        '
        Me.Maximum_Velocity.AcceptsReturn = True
        Me.Maximum_Velocity.AutoSize = False
        Me.Maximum_Velocity.BackColor = System.Drawing.SystemColors.Window
        Me.Maximum_Velocity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Maximum_Velocity.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Maximum_Velocity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Maximum_Velocity.Location = New System.Drawing.Point(168, 51)
        Me.Maximum_Velocity.MaxLength = 0
        Me.Maximum_Velocity.Name = "Maximum_Velocity"
        Me.Maximum_Velocity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maximum_Velocity.Size = New System.Drawing.Size(64, 22)
        Me.Maximum_Velocity.TabIndex = 31
        Me.Maximum_Velocity.Text = "0"
        '
        'Start_Velocity
        '
        Me.Start_Velocity.AcceptsReturn = True
        Me.Start_Velocity.AutoSize = False
        Me.Start_Velocity.BackColor = System.Drawing.SystemColors.Window
        Me.Start_Velocity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Start_Velocity.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Start_Velocity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Start_Velocity.Location = New System.Drawing.Point(168, 28)
        Me.Start_Velocity.MaxLength = 0
        Me.Start_Velocity.Name = "Start_Velocity"
        Me.Start_Velocity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Start_Velocity.Size = New System.Drawing.Size(64, 22)
        Me.Start_Velocity.TabIndex = 30
        Me.Start_Velocity.Text = "0"
        '
        'grp_Fix_speed_flag
        '
        Me.grp_Fix_speed_flag.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Fix_speed_flag.Controls.Add(Me.Text4)
        Me.grp_Fix_speed_flag.Controls.Add(Me.grp_Fix_speed_flag_0)
        Me.grp_Fix_speed_flag.Controls.Add(Me.grp_Fix_speed_flag_1)
        Me.grp_Fix_speed_flag.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.grp_Fix_speed_flag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Fix_speed_flag.Location = New System.Drawing.Point(16, 148)
        Me.grp_Fix_speed_flag.Name = "grp_Fix_speed_flag"
        Me.grp_Fix_speed_flag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Fix_speed_flag.Size = New System.Drawing.Size(378, 45)
        Me.grp_Fix_speed_flag.TabIndex = 19
        Me.grp_Fix_speed_flag.TabStop = False
        Me.grp_Fix_speed_flag.Text = "Speed Range"
        '
        'Text4
        '
        Me.Text4.AcceptsReturn = True
        Me.Text4.AutoSize = False
        Me.Text4.BackColor = System.Drawing.SystemColors.Window
        Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text4.Location = New System.Drawing.Point(124, 18)
        Me.Text4.MaxLength = 0
        Me.Text4.Name = "Text4"
        Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text4.Size = New System.Drawing.Size(92, 22)
        Me.Text4.TabIndex = 88
        Me.Text4.Text = "0"
        '
        'grp_Fix_speed_flag_0
        '
        Me.grp_Fix_speed_flag_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Fix_speed_flag_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_Fix_speed_flag_0.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.grp_Fix_speed_flag_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Fix_speed_flag_0.Location = New System.Drawing.Point(232, 21)
        Me.grp_Fix_speed_flag_0.Name = "grp_Fix_speed_flag_0"
        Me.grp_Fix_speed_flag_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Fix_speed_flag_0.Size = New System.Drawing.Size(66, 18)
        Me.grp_Fix_speed_flag_0.TabIndex = 21
        Me.grp_Fix_speed_flag_0.TabStop = True
        Me.grp_Fix_speed_flag_0.Text = "NOT Fix "
        '
        'grp_Fix_speed_flag_1
        '
        Me.grp_Fix_speed_flag_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Fix_speed_flag_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_Fix_speed_flag_1.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.grp_Fix_speed_flag_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Fix_speed_flag_1.Location = New System.Drawing.Point(6, 21)
        Me.grp_Fix_speed_flag_1.Name = "grp_Fix_speed_flag_1"
        Me.grp_Fix_speed_flag_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Fix_speed_flag_1.Size = New System.Drawing.Size(112, 18)
        Me.grp_Fix_speed_flag_1.TabIndex = 20
        Me.grp_Fix_speed_flag_1.TabStop = True
        Me.grp_Fix_speed_flag_1.Text = "Fix Speed Range ="
        '
        '_Label1_12
        '
        Me._Label1_12.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_12.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_12.Location = New System.Drawing.Point(240, 80)
        Me._Label1_12.Name = "_Label1_12"
        Me._Label1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_12.Size = New System.Drawing.Size(97, 18)
        Me._Label1_12.TabIndex = 23
        Me._Label1_12.Text = "SVacc(PPS) :"
        '
        '_Label1_13
        '
        Me._Label1_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_13.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me._Label1_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_13.Location = New System.Drawing.Point(240, 102)
        Me._Label1_13.Name = "_Label1_13"
        Me._Label1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_13.Size = New System.Drawing.Size(97, 18)
        Me._Label1_13.TabIndex = 22
        Me._Label1_13.Text = "SVdec (PPS) :"
        '
        'Decel_Label
        '
        Me.Decel_Label.BackColor = System.Drawing.SystemColors.Control
        Me.Decel_Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Decel_Label.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Decel_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Decel_Label.Location = New System.Drawing.Point(24, 102)
        Me.Decel_Label.Name = "Decel_Label"
        Me.Decel_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Decel_Label.Size = New System.Drawing.Size(105, 19)
        Me.Decel_Label.TabIndex = 16
        Me.Decel_Label.Text = "Decel. Time(sec) :"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(24, 125)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(113, 19)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "Move Delay (sec) :"
        '
        'Accel_Label
        '
        Me.Accel_Label.BackColor = System.Drawing.SystemColors.Control
        Me.Accel_Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Accel_Label.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Accel_Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Accel_Label.Location = New System.Drawing.Point(24, 76)
        Me.Accel_Label.Name = "Accel_Label"
        Me.Accel_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Accel_Label.Size = New System.Drawing.Size(105, 20)
        Me.Accel_Label.TabIndex = 14
        Me.Accel_Label.Text = "Accel. Time(sec) :"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(24, 51)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(152, 19)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "Maximum  Velocity(pps) :"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(24, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(120, 19)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Start Velocity(pps) :"
        '
        '_Frame6_1
        '
        Me._Frame6_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame6_1.Controls.Add(Me.DBoolean2)
        Me._Frame6_1.Controls.Add(Me.Image1)
        Me._Frame6_1.Controls.Add(Me.Frame1)
        Me._Frame6_1.Controls.Add(Me.grp_SVON_logic)
        Me._Frame6_1.Controls.Add(Me.Play_Key2)
        Me._Frame6_1.Controls.Add(Me.Play_Key1)
        Me._Frame6_1.Controls.Add(Me.DBoolean3)
        Me._Frame6_1.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame6_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me._Frame6_1.Location = New System.Drawing.Point(208, 462)
        Me._Frame6_1.Name = "_Frame6_1"
        Me._Frame6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame6_1.Size = New System.Drawing.Size(409, 151)
        Me._Frame6_1.TabIndex = 17
        Me._Frame6_1.TabStop = False
        Me._Frame6_1.Text = "Play key"
        '
        'DBoolean2
        '
        Me.DBoolean2.ContainingControl = Me
        Me.DBoolean2.Enabled = True
        Me.DBoolean2.Location = New System.Drawing.Point(16, 96)
        Me.DBoolean2.Name = "DBoolean2"
        Me.DBoolean2.OcxState = CType(resources.GetObject("DBoolean2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean2.Size = New System.Drawing.Size(181, 48)
        Me.DBoolean2.TabIndex = 101
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(336, 16)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(65, 66)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 100
        Me.Image1.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.CMD_P_change)
        Me.Frame1.Controls.Add(Me.CMD_V_Change)
        Me.Frame1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.Black
        Me.Frame1.Location = New System.Drawing.Point(208, 21)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(121, 121)
        Me.Frame1.TabIndex = 55
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Change On the Fly "
        '
        'CMD_P_change
        '
        Me.CMD_P_change.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_P_change.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_P_change.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_P_change.Location = New System.Drawing.Point(18, 28)
        Me.CMD_P_change.Name = "CMD_P_change"
        Me.CMD_P_change.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_P_change.Size = New System.Drawing.Size(84, 35)
        Me.CMD_P_change.TabIndex = 57
        Me.CMD_P_change.Text = "Position2"
        '
        'CMD_V_Change
        '
        Me.CMD_V_Change.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_V_Change.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_V_Change.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_V_Change.Location = New System.Drawing.Point(18, 74)
        Me.CMD_V_Change.Name = "CMD_V_Change"
        Me.CMD_V_Change.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_V_Change.Size = New System.Drawing.Size(84, 36)
        Me.CMD_V_Change.TabIndex = 56
        Me.CMD_V_Change.Text = "Velocity"
        '
        'grp_SVON_logic
        '
        Me.grp_SVON_logic.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic.Controls.Add(Me.grp_SVON_logic_1)
        Me.grp_SVON_logic.Controls.Add(Me.grp_SVON_logic_0)
        Me.grp_SVON_logic.Font = New System.Drawing.Font("Times New Roman", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic.Location = New System.Drawing.Point(12, 23)
        Me.grp_SVON_logic.Name = "grp_SVON_logic"
        Me.grp_SVON_logic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic.Size = New System.Drawing.Size(157, 44)
        Me.grp_SVON_logic.TabIndex = 37
        Me.grp_SVON_logic.TabStop = False
        Me.grp_SVON_logic.Text = "Servo On"
        '
        'grp_SVON_logic_1
        '
        Me.grp_SVON_logic_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SVON_logic_1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic_1.Location = New System.Drawing.Point(86, 21)
        Me.grp_SVON_logic_1.Name = "grp_SVON_logic_1"
        Me.grp_SVON_logic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic_1.Size = New System.Drawing.Size(53, 15)
        Me.grp_SVON_logic_1.TabIndex = 39
        Me.grp_SVON_logic_1.TabStop = True
        Me.grp_SVON_logic_1.Text = "High"
        '
        'grp_SVON_logic_0
        '
        Me.grp_SVON_logic_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SVON_logic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SVON_logic_0.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_SVON_logic_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SVON_logic_0.Location = New System.Drawing.Point(14, 21)
        Me.grp_SVON_logic_0.Name = "grp_SVON_logic_0"
        Me.grp_SVON_logic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SVON_logic_0.Size = New System.Drawing.Size(53, 15)
        Me.grp_SVON_logic_0.TabIndex = 38
        Me.grp_SVON_logic_0.TabStop = True
        Me.grp_SVON_logic_0.Text = "Low"
        '
        'Play_Key2
        '
        Me.Play_Key2.BackColor = System.Drawing.SystemColors.Control
        Me.Play_Key2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Play_Key2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Play_Key2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Play_Key2.Location = New System.Drawing.Point(108, 78)
        Me.Play_Key2.Name = "Play_Key2"
        Me.Play_Key2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Play_Key2.Size = New System.Drawing.Size(97, 20)
        Me.Play_Key2.TabIndex = 41
        Me.Play_Key2.Text = "Move to Position2"
        Me.Play_Key2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Play_Key1
        '
        Me.Play_Key1.BackColor = System.Drawing.SystemColors.Control
        Me.Play_Key1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Play_Key1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Play_Key1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Play_Key1.Location = New System.Drawing.Point(6, 78)
        Me.Play_Key1.Name = "Play_Key1"
        Me.Play_Key1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Play_Key1.Size = New System.Drawing.Size(97, 19)
        Me.Play_Key1.TabIndex = 18
        Me.Play_Key1.Text = "Move to Position1"
        Me.Play_Key1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DBoolean3
        '
        Me.DBoolean3.ContainingControl = Me
        Me.DBoolean3.Enabled = True
        Me.DBoolean3.Location = New System.Drawing.Point(344, 85)
        Me.DBoolean3.Name = "DBoolean3"
        Me.DBoolean3.OcxState = CType(resources.GetObject("DBoolean3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean3.Size = New System.Drawing.Size(53, 61)
        Me.DBoolean3.TabIndex = 94
        '
        '_Frame4_0
        '
        Me._Frame4_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame4_0.Controls.Add(Me.DBoolean1)
        Me._Frame4_0.Controls.Add(Me.Check1)
        Me._Frame4_0.Controls.Add(Me.Distance)
        Me._Frame4_0.Controls.Add(Me.Position1)
        Me._Frame4_0.Controls.Add(Me.Position2)
        Me._Frame4_0.Controls.Add(Me.grp_Single_axis_move_profile)
        Me._Frame4_0.Controls.Add(Me.grp_Single_axis_move_repeat_mode)
        Me._Frame4_0.Controls.Add(Me._Label2_0)
        Me._Frame4_0.Controls.Add(Me.Label21)
        Me._Frame4_0.Controls.Add(Me.Label20)
        Me._Frame4_0.Controls.Add(Me.Label19)
        Me._Frame4_0.Controls.Add(Me.Label18)
        Me._Frame4_0.Controls.Add(Me.Label17)
        Me._Frame4_0.Controls.Add(Me.Label16)
        Me._Frame4_0.Controls.Add(Me.Label15)
        Me._Frame4_0.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame4_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me._Frame4_0.Location = New System.Drawing.Point(208, 46)
        Me._Frame4_0.Name = "_Frame4_0"
        Me._Frame4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame4_0.Size = New System.Drawing.Size(408, 209)
        Me._Frame4_0.TabIndex = 1
        Me._Frame4_0.TabStop = False
        Me._Frame4_0.Text = "Operation Mode"
        '
        'DBoolean1
        '
        Me.DBoolean1.ContainingControl = Me
        Me.DBoolean1.Enabled = True
        Me.DBoolean1.Location = New System.Drawing.Point(40, 56)
        Me.DBoolean1.Name = "DBoolean1"
        Me.DBoolean1.OcxState = CType(resources.GetObject("DBoolean1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean1.Size = New System.Drawing.Size(301, 38)
        Me.DBoolean1.TabIndex = 97
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Check1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Check1.Location = New System.Drawing.Point(336, 120)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(49, 20)
        Me.Check1.TabIndex = 96
        Me.Check1.Text = "ATU"
        '
        'Distance
        '
        Me.Distance.AcceptsReturn = True
        Me.Distance.AutoSize = False
        Me.Distance.BackColor = System.Drawing.SystemColors.Window
        Me.Distance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Distance.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Distance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Distance.Location = New System.Drawing.Point(144, 128)
        Me.Distance.MaxLength = 0
        Me.Distance.Name = "Distance"
        Me.Distance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Distance.Size = New System.Drawing.Size(58, 22)
        Me.Distance.TabIndex = 29
        Me.Distance.Text = "0"
        '
        'Position1
        '
        Me.Position1.AcceptsReturn = True
        Me.Position1.AutoSize = False
        Me.Position1.BackColor = System.Drawing.SystemColors.Window
        Me.Position1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Position1.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Position1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Position1.Location = New System.Drawing.Point(64, 127)
        Me.Position1.MaxLength = 0
        Me.Position1.Name = "Position1"
        Me.Position1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Position1.Size = New System.Drawing.Size(58, 22)
        Me.Position1.TabIndex = 28
        Me.Position1.Text = "0"
        '
        'Position2
        '
        Me.Position2.AcceptsReturn = True
        Me.Position2.AutoSize = False
        Me.Position2.BackColor = System.Drawing.SystemColors.Window
        Me.Position2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Position2.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Position2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Position2.Location = New System.Drawing.Point(64, 176)
        Me.Position2.MaxLength = 0
        Me.Position2.Name = "Position2"
        Me.Position2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Position2.Size = New System.Drawing.Size(58, 22)
        Me.Position2.TabIndex = 27
        Me.Position2.Text = "0"
        '
        'grp_Single_axis_move_profile
        '
        Me.grp_Single_axis_move_profile.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Single_axis_move_profile.Controls.Add(Me.grp_Single_axis_move_profile_1)
        Me.grp_Single_axis_move_profile.Controls.Add(Me.grp_Single_axis_move_profile_0)
        Me.grp_Single_axis_move_profile.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Single_axis_move_profile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Single_axis_move_profile.Location = New System.Drawing.Point(144, 157)
        Me.grp_Single_axis_move_profile.Name = "grp_Single_axis_move_profile"
        Me.grp_Single_axis_move_profile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Single_axis_move_profile.Size = New System.Drawing.Size(185, 47)
        Me.grp_Single_axis_move_profile.TabIndex = 3
        Me.grp_Single_axis_move_profile.TabStop = False
        Me.grp_Single_axis_move_profile.Text = "Vel. Profile"
        '
        'grp_Single_axis_move_profile_1
        '
        Me.grp_Single_axis_move_profile_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Single_axis_move_profile_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_Single_axis_move_profile_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Single_axis_move_profile_1.Location = New System.Drawing.Point(104, 23)
        Me.grp_Single_axis_move_profile_1.Name = "grp_Single_axis_move_profile_1"
        Me.grp_Single_axis_move_profile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Single_axis_move_profile_1.Size = New System.Drawing.Size(74, 19)
        Me.grp_Single_axis_move_profile_1.TabIndex = 26
        Me.grp_Single_axis_move_profile_1.TabStop = True
        Me.grp_Single_axis_move_profile_1.Text = "S-curve"
        '
        'grp_Single_axis_move_profile_0
        '
        Me.grp_Single_axis_move_profile_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Single_axis_move_profile_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_Single_axis_move_profile_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Single_axis_move_profile_0.Location = New System.Drawing.Point(6, 21)
        Me.grp_Single_axis_move_profile_0.Name = "grp_Single_axis_move_profile_0"
        Me.grp_Single_axis_move_profile_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Single_axis_move_profile_0.Size = New System.Drawing.Size(82, 18)
        Me.grp_Single_axis_move_profile_0.TabIndex = 25
        Me.grp_Single_axis_move_profile_0.TabStop = True
        Me.grp_Single_axis_move_profile_0.Text = "Trapezoidal"
        '
        'grp_Single_axis_move_repeat_mode
        '
        Me.grp_Single_axis_move_repeat_mode.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Single_axis_move_repeat_mode.Controls.Add(Me.grp_Single_axis_move_repeat_mode_1)
        Me.grp_Single_axis_move_repeat_mode.Controls.Add(Me.grp_Single_axis_move_repeat_mode_0)
        Me.grp_Single_axis_move_repeat_mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_Single_axis_move_repeat_mode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Single_axis_move_repeat_mode.Location = New System.Drawing.Point(220, 106)
        Me.grp_Single_axis_move_repeat_mode.Name = "grp_Single_axis_move_repeat_mode"
        Me.grp_Single_axis_move_repeat_mode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Single_axis_move_repeat_mode.Size = New System.Drawing.Size(105, 47)
        Me.grp_Single_axis_move_repeat_mode.TabIndex = 2
        Me.grp_Single_axis_move_repeat_mode.TabStop = False
        Me.grp_Single_axis_move_repeat_mode.Text = "Repeat Mode"
        '
        'grp_Single_axis_move_repeat_mode_1
        '
        Me.grp_Single_axis_move_repeat_mode_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Single_axis_move_repeat_mode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_Single_axis_move_repeat_mode_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Single_axis_move_repeat_mode_1.Location = New System.Drawing.Point(48, 24)
        Me.grp_Single_axis_move_repeat_mode_1.Name = "grp_Single_axis_move_repeat_mode_1"
        Me.grp_Single_axis_move_repeat_mode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Single_axis_move_repeat_mode_1.Size = New System.Drawing.Size(47, 15)
        Me.grp_Single_axis_move_repeat_mode_1.TabIndex = 40
        Me.grp_Single_axis_move_repeat_mode_1.Text = "ON"
        '
        'grp_Single_axis_move_repeat_mode_0
        '
        Me.grp_Single_axis_move_repeat_mode_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_Single_axis_move_repeat_mode_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_Single_axis_move_repeat_mode_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_Single_axis_move_repeat_mode_0.Location = New System.Drawing.Point(6, 24)
        Me.grp_Single_axis_move_repeat_mode_0.Name = "grp_Single_axis_move_repeat_mode_0"
        Me.grp_Single_axis_move_repeat_mode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_Single_axis_move_repeat_mode_0.Size = New System.Drawing.Size(47, 15)
        Me.grp_Single_axis_move_repeat_mode_0.TabIndex = 24
        Me.grp_Single_axis_move_repeat_mode_0.Text = "Off"
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me._Label2_0.Location = New System.Drawing.Point(290, 24)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(41, 38)
        Me._Label2_0.TabIndex = 42
        Me._Label2_0.Text = "Home Mode"
        Me._Label2_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(218, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(68, 38)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Manual Pulser Move"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(174, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(33, 38)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Cont. Move"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(64, 156)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(57, 19)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Position2"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(144, 108)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(57, 20)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Distance"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(64, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(57, 20)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Position1"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(108, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(49, 38)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Relative Mode"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(50, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(49, 38)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Absolute Mode"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        '_Label1_10
        '
        Me._Label1_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_10.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_10.ForeColor = System.Drawing.SystemColors.Desktop
        Me._Label1_10.Location = New System.Drawing.Point(8, 0)
        Me._Label1_10.Name = "_Label1_10"
        Me._Label1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_10.Size = New System.Drawing.Size(112, 38)
        Me._Label1_10.TabIndex = 97
        Me._Label1_10.Text = "PCI-8164"
        '
        'Next_Card
        '
        Me.Next_Card.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Card.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Card.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Next_Card.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Card.Location = New System.Drawing.Point(624, 440)
        Me.Next_Card.Name = "Next_Card"
        Me.Next_Card.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Card.Size = New System.Drawing.Size(113, 44)
        Me.Next_Card.TabIndex = 102
        Me.Next_Card.Text = "Next Card"
        '
        'Next_Axis
        '
        Me.Next_Axis.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Axis.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Axis.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Next_Axis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Axis.Location = New System.Drawing.Point(624, 504)
        Me.Next_Axis.Name = "Next_Axis"
        Me.Next_Axis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis.Size = New System.Drawing.Size(113, 44)
        Me.Next_Axis.TabIndex = 101
        Me.Next_Axis.Text = "Next Axis"
        '
        'Close_Renamed
        '
        Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Close_Renamed.Location = New System.Drawing.Point(624, 408)
        Me.Close_Renamed.Name = "Close_Renamed"
        Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Close_Renamed.Size = New System.Drawing.Size(113, 44)
        Me.Close_Renamed.TabIndex = 100
        Me.Close_Renamed.Text = "Close"
        Me.Close_Renamed.Visible = False
        '
        'Save_Config
        '
        Me.Save_Config.BackColor = System.Drawing.SystemColors.Control
        Me.Save_Config.Cursor = System.Windows.Forms.Cursors.Default
        Me.Save_Config.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save_Config.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Save_Config.Location = New System.Drawing.Point(624, 568)
        Me.Save_Config.Name = "Save_Config"
        Me.Save_Config.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Save_Config.Size = New System.Drawing.Size(113, 44)
        Me.Save_Config.TabIndex = 99
        Me.Save_Config.Text = "Save Config"
        '
        'Operate_Card_Label
        '
        Me.Operate_Card_Label.BackColor = System.Drawing.SystemColors.Control
        Me.Operate_Card_Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Operate_Card_Label.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Operate_Card_Label.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Operate_Card_Label.Location = New System.Drawing.Point(136, 0)
        Me.Operate_Card_Label.Name = "Operate_Card_Label"
        Me.Operate_Card_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Operate_Card_Label.Size = New System.Drawing.Size(208, 38)
        Me.Operate_Card_Label.TabIndex = 104
        Me.Operate_Card_Label.Text = "Card No : Card 0 "
        '
        'Operate_Axis_Label
        '
        Me.Operate_Axis_Label.BackColor = System.Drawing.SystemColors.Control
        Me.Operate_Axis_Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Operate_Axis_Label.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Operate_Axis_Label.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Operate_Axis_Label.Location = New System.Drawing.Point(360, 0)
        Me.Operate_Axis_Label.Name = "Operate_Axis_Label"
        Me.Operate_Axis_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Operate_Axis_Label.Size = New System.Drawing.Size(208, 38)
        Me.Operate_Axis_Label.TabIndex = 103
        Me.Operate_Axis_Label.Text = "Axis No : Axis 0 "
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.ErrorDetectOff)
        Me.GroupBox1.Controls.Add(Me.ErrorDetect)
        Me.GroupBox1.Controls.Add(Me.ErrorDetectSet)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(16, 248)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(183, 72)
        Me.GroupBox1.TabIndex = 105
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Set Error Detect"
        '
        'ErrorDetectOff
        '
        Me.ErrorDetectOff.BackColor = System.Drawing.SystemColors.Control
        Me.ErrorDetectOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorDetectOff.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorDetectOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErrorDetectOff.Location = New System.Drawing.Point(124, 44)
        Me.ErrorDetectOff.Name = "ErrorDetectOff"
        Me.ErrorDetectOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErrorDetectOff.Size = New System.Drawing.Size(53, 24)
        Me.ErrorDetectOff.TabIndex = 88
        Me.ErrorDetectOff.Text = "Off"
        '
        'ErrorDetect
        '
        Me.ErrorDetect.AcceptsReturn = True
        Me.ErrorDetect.AutoSize = False
        Me.ErrorDetect.BackColor = System.Drawing.SystemColors.Window
        Me.ErrorDetect.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErrorDetect.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.ErrorDetect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErrorDetect.Location = New System.Drawing.Point(56, 32)
        Me.ErrorDetect.MaxLength = 0
        Me.ErrorDetect.Name = "ErrorDetect"
        Me.ErrorDetect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErrorDetect.Size = New System.Drawing.Size(59, 27)
        Me.ErrorDetect.TabIndex = 87
        Me.ErrorDetect.Text = "0"
        '
        'ErrorDetectSet
        '
        Me.ErrorDetectSet.BackColor = System.Drawing.SystemColors.Control
        Me.ErrorDetectSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorDetectSet.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorDetectSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErrorDetectSet.Location = New System.Drawing.Point(124, 16)
        Me.ErrorDetectSet.Name = "ErrorDetectSet"
        Me.ErrorDetectSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErrorDetectSet.Size = New System.Drawing.Size(53, 24)
        Me.ErrorDetectSet.TabIndex = 64
        Me.ErrorDetectSet.Text = "Set"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 28)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Error Detect:"
        '
        'BN_SetCurity_Code
        '
        Me.BN_SetCurity_Code.Font = New System.Drawing.Font("新細明體", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.BN_SetCurity_Code.ForeColor = System.Drawing.SystemColors.Highlight
        Me.BN_SetCurity_Code.Location = New System.Drawing.Point(624, 8)
        Me.BN_SetCurity_Code.Name = "BN_SetCurity_Code"
        Me.BN_SetCurity_Code.Size = New System.Drawing.Size(112, 32)
        Me.BN_SetCurity_Code.TabIndex = 107
        Me.BN_SetCurity_Code.Text = "Set Security"
        Me.BN_SetCurity_Code.Visible = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 613)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(737, 22)
        Me.StatusBar1.TabIndex = 108
        Me.StatusBar1.Text = "StatusBar1"
        '
        'Operate64
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(703, 592)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.BN_SetCurity_Code)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Operate_Card_Label)
        Me.Controls.Add(Me.Operate_Axis_Label)
        Me.Controls.Add(Me.Next_Card)
        Me.Controls.Add(Me.Next_Axis)
        Me.Controls.Add(Me.Close_Renamed)
        Me.Controls.Add(Me.Save_Config)
        Me.Controls.Add(Me.Frame12)
        Me.Controls.Add(Me.Frame11)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me._Frame6_1)
        Me.Controls.Add(Me._Frame4_0)
        Me.Controls.Add(Me._Label1_10)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(260, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Operate64"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Single Axis Operation"
        Me.Frame12.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me._Frame5_1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        CType(Me.DBoolean4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame8.ResumeLayout(False)
        Me.grp_Fix_speed_flag.ResumeLayout(False)
        Me._Frame6_1.ResumeLayout(False)
        CType(Me.DBoolean2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.grp_SVON_logic.ResumeLayout(False)
        CType(Me.DBoolean3, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame4_0.ResumeLayout(False)
        CType(Me.DBoolean1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Single_axis_move_profile.ResumeLayout(False)
        Me.grp_Single_axis_move_repeat_mode.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
