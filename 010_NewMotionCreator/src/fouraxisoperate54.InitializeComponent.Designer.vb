Option Strict Off
Option Explicit On
Partial Friend Class fouraxisoperate54
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fouraxisoperate54))
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.DBoolean5 = New AxADUILib.AxDBoolean()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me._Frame5_0 = New System.Windows.Forms.GroupBox()
        Me.Repeat_Mode_ON_1 = New System.Windows.Forms.RadioButton()
        Me.Repeat_Mode_OFF_1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.grp_SVON_logic_A_1 = New System.Windows.Forms.RadioButton()
        Me.grp_SVON_logic_A_0 = New System.Windows.Forms.RadioButton()
        Me.Move_Delay_1 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Next_Axis_1 = New System.Windows.Forms.Button()
        Me.Next_Card_1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Vel_S_Curve_1 = New System.Windows.Forms.RadioButton()
        Me.Vel_T_Curve_1 = New System.Windows.Forms.RadioButton()
        Me.Frame11 = New System.Windows.Forms.GroupBox()
        Me.S_Deceleration_1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.S_Acceleration_1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Position1_1 = New System.Windows.Forms.TextBox()
        Me.Position1_2 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cbo_Operation_Mode_1 = New System.Windows.Forms.ComboBox()
        Me.Distance1 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.T_Deceleration_1 = New System.Windows.Forms.TextBox()
        Me.T_Acceleration_1 = New System.Windows.Forms.TextBox()
        Me.Maximum_Velocity_1 = New System.Windows.Forms.TextBox()
        Me.Start_Velocity_1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me._Label25_2 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.DChart1 = New AxDBGRAPHLib.AxDChart()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.Command_Position_4 = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Show_Vel_4 = New System.Windows.Forms.TextBox()
        Me.cmd_GO_UP_4 = New System.Windows.Forms.Button()
        Me.cmd_STOP_4 = New System.Windows.Forms.Button()
        Me.cmd_GO_DOWN_4 = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.Command_Position_3 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Show_Vel_3 = New System.Windows.Forms.TextBox()
        Me.cmd_GO_UP_3 = New System.Windows.Forms.Button()
        Me.cmd_STOP_3 = New System.Windows.Forms.Button()
        Me.cmd_GO_DOWN_3 = New System.Windows.Forms.Button()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Show_Vel_1 = New System.Windows.Forms.TextBox()
        Me.Command_Position_1 = New System.Windows.Forms.TextBox()
        Me.cmd_GO_DOWN_1 = New System.Windows.Forms.Button()
        Me.cmd_STOP_1 = New System.Windows.Forms.Button()
        Me.cmd_GO_UP_1 = New System.Windows.Forms.Button()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Show_Vel_2 = New System.Windows.Forms.TextBox()
        Me.Command_Position_2 = New System.Windows.Forms.TextBox()
        Me.cmd_GO_UP_2 = New System.Windows.Forms.Button()
        Me.cmd_STOP_2 = New System.Windows.Forms.Button()
        Me.cmd_GO_DOWN_2 = New System.Windows.Forms.Button()
        Me.Frame10 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.DBoolean9 = New AxADUILib.AxDBoolean()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Repeat_Mode_ON_3 = New System.Windows.Forms.RadioButton()
        Me.Repeat_Mode_OFF_3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.grp_SVON_logic_C_1 = New System.Windows.Forms.RadioButton()
        Me.grp_SVON_logic_C_0 = New System.Windows.Forms.RadioButton()
        Me.Move_Delay_3 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Next_Axis_3 = New System.Windows.Forms.Button()
        Me.Next_Card_3 = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Vel_S_Curve_3 = New System.Windows.Forms.RadioButton()
        Me.Vel_T_Curve_3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.S_Deceleration_3 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.S_Acceleration_3 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Position3_1 = New System.Windows.Forms.TextBox()
        Me.Position3_2 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.cbo_Operation_Mode_3 = New System.Windows.Forms.ComboBox()
        Me.Distance3 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.T_Deceleration_3 = New System.Windows.Forms.TextBox()
        Me.T_Acceleration_3 = New System.Windows.Forms.TextBox()
        Me.Maximum_Velocity_3 = New System.Windows.Forms.TextBox()
        Me.Start_Velocity_3 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Close_Renamed = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnClearPlots = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DBoolean3 = New System.Windows.Forms.PictureBox()
        Me.Save_Config = New System.Windows.Forms.Button()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.S_Deceleration_2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.S_Acceleration_2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Position2_2 = New System.Windows.Forms.TextBox()
        Me.Distance2 = New System.Windows.Forms.TextBox()
        Me.Position2_1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cbo_Operation_Mode_2 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.DBoolean8 = New AxADUILib.AxDBoolean()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.grp_SVON_logic_B_1 = New System.Windows.Forms.RadioButton()
        Me.grp_SVON_logic_B_0 = New System.Windows.Forms.RadioButton()
        Me.Move_Delay_2 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Vel_S_Curve_2 = New System.Windows.Forms.RadioButton()
        Me.Vel_T_Curve_2 = New System.Windows.Forms.RadioButton()
        Me.Next_Axis_2 = New System.Windows.Forms.Button()
        Me.Next_Card_2 = New System.Windows.Forms.Button()
        Me._Frame5_1 = New System.Windows.Forms.GroupBox()
        Me.Repeat_Mode_ON_2 = New System.Windows.Forms.RadioButton()
        Me.Repeat_Mode_OFF_2 = New System.Windows.Forms.RadioButton()
        Me.Start_Velocity_2 = New System.Windows.Forms.TextBox()
        Me.Maximum_Velocity_2 = New System.Windows.Forms.TextBox()
        Me.T_Acceleration_2 = New System.Windows.Forms.TextBox()
        Me.T_Deceleration_2 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me._Label25_0 = New System.Windows.Forms.Label()
        Me.Accel_Label = New System.Windows.Forms.Label()
        Me.Decel_Label = New System.Windows.Forms.Label()
        Me.Frame12 = New System.Windows.Forms.GroupBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.DBoolean10 = New AxADUILib.AxDBoolean()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Repeat_Mode_ON_4 = New System.Windows.Forms.RadioButton()
        Me.Repeat_Mode_OFF_4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.grp_SVON_logic_D_1 = New System.Windows.Forms.RadioButton()
        Me.grp_SVON_logic_D_0 = New System.Windows.Forms.RadioButton()
        Me.Move_Delay_4 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Next_Axis_4 = New System.Windows.Forms.Button()
        Me.Next_Card_4 = New System.Windows.Forms.Button()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Vel_S_Curve_4 = New System.Windows.Forms.RadioButton()
        Me.Vel_T_Curve_4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.S_Deceleration_4 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.S_Acceleration_4 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Position4_1 = New System.Windows.Forms.TextBox()
        Me.Position4_2 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.cbo_Operation_Mode_4 = New System.Windows.Forms.ComboBox()
        Me.Distance4 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.T_Deceleration_4 = New System.Windows.Forms.TextBox()
        Me.T_Acceleration_4 = New System.Windows.Forms.TextBox()
        Me.Maximum_Velocity_4 = New System.Windows.Forms.TextBox()
        Me.Start_Velocity_4 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Frame6.SuspendLayout()
        CType(Me.DBoolean5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Frame5_0.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.DChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame10.SuspendLayout()
        CType(Me.DBoolean9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.DBoolean8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me._Frame5_1.SuspendLayout()
        Me.Frame12.SuspendLayout()
        CType(Me.DBoolean10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.Label13)
        Me.Frame6.Controls.Add(Me.Label42)
        Me.Frame6.Controls.Add(Me.Label15)
        Me.Frame6.Controls.Add(Me.Label46)
        Me.Frame6.Controls.Add(Me.Label45)
        Me.Frame6.Controls.Add(Me.Label44)
        Me.Frame6.Controls.Add(Me.Label43)
        Me.Frame6.Controls.Add(Me.Label26)
        Me.Frame6.Controls.Add(Me.Label22)
        Me.Frame6.Controls.Add(Me.DBoolean5)
        Me.Frame6.Controls.Add(Me.Label4)
        Me.Frame6.Controls.Add(Me.Label8)
        Me.Frame6.Controls.Add(Me.Label16)
        Me.Frame6.Controls.Add(Me.Label17)
        Me.Frame6.Controls.Add(Me.Label18)
        Me.Frame6.Controls.Add(Me.Label19)
        Me.Frame6.Controls.Add(Me._Frame5_0)
        Me.Frame6.Controls.Add(Me.GroupBox5)
        Me.Frame6.Controls.Add(Me.Move_Delay_1)
        Me.Frame6.Controls.Add(Me.Label27)
        Me.Frame6.Controls.Add(Me.Next_Axis_1)
        Me.Frame6.Controls.Add(Me.Next_Card_1)
        Me.Frame6.Controls.Add(Me.GroupBox1)
        Me.Frame6.Controls.Add(Me.Frame11)
        Me.Frame6.Controls.Add(Me.T_Deceleration_1)
        Me.Frame6.Controls.Add(Me.T_Acceleration_1)
        Me.Frame6.Controls.Add(Me.Maximum_Velocity_1)
        Me.Frame6.Controls.Add(Me.Start_Velocity_1)
        Me.Frame6.Controls.Add(Me.Label33)
        Me.Frame6.Controls.Add(Me.Label34)
        Me.Frame6.Controls.Add(Me._Label25_2)
        Me.Frame6.Controls.Add(Me.Label35)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame6.Location = New System.Drawing.Point(5, 1)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(368, 200)
        Me.Frame6.TabIndex = 113
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Card 0 Axis 0"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(192, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(27, 13)
        Me.Label13.TabIndex = 117
        Me.Label13.Text = "ERC"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(124, 184)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(24, 13)
        Me.Label42.TabIndex = 123
        Me.Label42.Text = "DIR"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(100, 184)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(28, 13)
        Me.Label15.TabIndex = 116
        Me.Label15.Text = "ORG"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(256, 184)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(24, 13)
        Me.Label46.TabIndex = 127
        Me.Label46.Text = "LTC"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(320, 184)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(32, 13)
        Me.Label45.TabIndex = 126
        Me.Label45.Text = "SVON"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(168, 184)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(28, 13)
        Me.Label44.TabIndex = 125
        Me.Label44.Text = "PCS"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(146, 184)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(30, 13)
        Me.Label43.TabIndex = 124
        Me.Label43.Text = "EMG"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(302, 184)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(32, 13)
        Me.Label26.TabIndex = 122
        Me.Label26.Text = "INP"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(280, 184)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(24, 13)
        Me.Label22.TabIndex = 121
        Me.Label22.Text = "SD"
        '
        'DBoolean5
        '
        Me.DBoolean5.ContainingControl = Me
        Me.DBoolean5.Enabled = True
        Me.DBoolean5.Location = New System.Drawing.Point(16, 160)
        Me.DBoolean5.Name = "DBoolean5"
        Me.DBoolean5.OcxState = CType(resources.GetObject("DBoolean5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean5.Size = New System.Drawing.Size(338, 20)
        Me.DBoolean5.TabIndex = 120
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(232, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "CLR"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(216, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "EZ"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(80, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(24, 13)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "-EL"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(56, 184)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 114
        Me.Label17.Text = "+EL"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(34, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "ALM"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(10, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(30, 13)
        Me.Label19.TabIndex = 112
        Me.Label19.Text = "RDY"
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
        Me._Frame5_0.Size = New System.Drawing.Size(96, 48)
        Me._Frame5_0.TabIndex = 111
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
        Me.Repeat_Mode_ON_1.Location = New System.Drawing.Point(48, 24)
        Me.Repeat_Mode_ON_1.Name = "Repeat_Mode_ON_1"
        Me.Repeat_Mode_ON_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_ON_1.Size = New System.Drawing.Size(48, 15)
        Me.Repeat_Mode_ON_1.TabIndex = 38
        Me.Repeat_Mode_ON_1.TabStop = True
        Me.Repeat_Mode_ON_1.Text = "ON"
        '
        'Repeat_Mode_OFF_1
        '
        Me.Repeat_Mode_OFF_1.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_OFF_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_OFF_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_OFF_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_OFF_1.Location = New System.Drawing.Point(8, 24)
        Me.Repeat_Mode_OFF_1.Name = "Repeat_Mode_OFF_1"
        Me.Repeat_Mode_OFF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_OFF_1.Size = New System.Drawing.Size(40, 15)
        Me.Repeat_Mode_OFF_1.TabIndex = 37
        Me.Repeat_Mode_OFF_1.TabStop = True
        Me.Repeat_Mode_OFF_1.Text = "Off"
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
        Me.GroupBox5.Size = New System.Drawing.Size(104, 48)
        Me.GroupBox5.TabIndex = 110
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
        'Move_Delay_1
        '
        Me.Move_Delay_1.AcceptsReturn = True
        Me.Move_Delay_1.AutoSize = False
        Me.Move_Delay_1.BackColor = System.Drawing.SystemColors.Window
        Me.Move_Delay_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Move_Delay_1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Move_Delay_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Move_Delay_1.Location = New System.Drawing.Point(272, 32)
        Me.Move_Delay_1.MaxLength = 0
        Me.Move_Delay_1.Name = "Move_Delay_1"
        Me.Move_Delay_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Move_Delay_1.Size = New System.Drawing.Size(88, 16)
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
        Me.Label27.Location = New System.Drawing.Point(168, 32)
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
        Me.Next_Axis_1.Location = New System.Drawing.Point(296, 136)
        Me.Next_Axis_1.Name = "Next_Axis_1"
        Me.Next_Axis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis_1.Size = New System.Drawing.Size(64, 24)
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
        Me.Next_Card_1.Location = New System.Drawing.Point(296, 112)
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
        Me.GroupBox1.Size = New System.Drawing.Size(80, 48)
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
        Me.Vel_S_Curve_1.Location = New System.Drawing.Point(40, 24)
        Me.Vel_S_Curve_1.Name = "Vel_S_Curve_1"
        Me.Vel_S_Curve_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_S_Curve_1.Size = New System.Drawing.Size(32, 16)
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
        Me.Vel_T_Curve_1.Size = New System.Drawing.Size(32, 16)
        Me.Vel_T_Curve_1.TabIndex = 2
        Me.Vel_T_Curve_1.TabStop = True
        Me.Vel_T_Curve_1.Text = "T"
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.S_Deceleration_1)
        Me.Frame11.Controls.Add(Me.Label2)
        Me.Frame11.Controls.Add(Me.S_Acceleration_1)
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
        Me.S_Deceleration_1.Location = New System.Drawing.Point(296, 40)
        Me.S_Deceleration_1.MaxLength = 0
        Me.S_Deceleration_1.Name = "S_Deceleration_1"
        Me.S_Deceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_Deceleration_1.Size = New System.Drawing.Size(48, 16)
        Me.S_Deceleration_1.TabIndex = 99
        Me.S_Deceleration_1.Text = "0.1"
        Me.S_Deceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Sdec(pps)"
        '
        'S_Acceleration_1
        '
        Me.S_Acceleration_1.AcceptsReturn = True
        Me.S_Acceleration_1.AutoSize = False
        Me.S_Acceleration_1.BackColor = System.Drawing.SystemColors.Window
        Me.S_Acceleration_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S_Acceleration_1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.S_Acceleration_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S_Acceleration_1.Location = New System.Drawing.Point(296, 16)
        Me.S_Acceleration_1.MaxLength = 0
        Me.S_Acceleration_1.Name = "S_Acceleration_1"
        Me.S_Acceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S_Acceleration_1.Size = New System.Drawing.Size(48, 16)
        Me.S_Acceleration_1.TabIndex = 97
        Me.S_Acceleration_1.Text = "0.1"
        Me.S_Acceleration_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Label3.Size = New System.Drawing.Size(72, 19)
        Me.Label3.TabIndex = 98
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
        Me.Position1_1.Location = New System.Drawing.Point(56, 40)
        Me.Position1_1.MaxLength = 0
        Me.Position1_1.Name = "Position1_1"
        Me.Position1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Position1_1.Size = New System.Drawing.Size(64, 16)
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
        Me.Position1_2.Location = New System.Drawing.Point(176, 40)
        Me.Position1_2.MaxLength = 0
        Me.Position1_2.Name = "Position1_2"
        Me.Position1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Position1_2.Size = New System.Drawing.Size(64, 16)
        Me.Position1_2.TabIndex = 93
        Me.Position1_2.Text = "0"
        Me.Position1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(2, 40)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(64, 20)
        Me.Label38.TabIndex = 95
        Me.Label38.Text = "Position1"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(120, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(64, 20)
        Me.Label39.TabIndex = 94
        Me.Label39.Text = "Position2"
        '
        'cbo_Operation_Mode_1
        '
        Me.cbo_Operation_Mode_1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode_1.Items.AddRange(New Object() {"Absolute", "Relative"})
        Me.cbo_Operation_Mode_1.Location = New System.Drawing.Point(8, 16)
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
        Me.Distance1.Location = New System.Drawing.Point(176, 16)
        Me.Distance1.MaxLength = 0
        Me.Distance1.Name = "Distance1"
        Me.Distance1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Distance1.Size = New System.Drawing.Size(64, 16)
        Me.Distance1.TabIndex = 11
        Me.Distance1.Text = "100000"
        Me.Distance1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(120, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(65, 19)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "Distance"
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
        Me.T_Deceleration_1.Size = New System.Drawing.Size(48, 16)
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
        Me.T_Acceleration_1.Location = New System.Drawing.Point(216, 16)
        Me.T_Acceleration_1.MaxLength = 0
        Me.T_Acceleration_1.Name = "T_Acceleration_1"
        Me.T_Acceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Acceleration_1.Size = New System.Drawing.Size(48, 16)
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
        Me.Maximum_Velocity_1.Location = New System.Drawing.Point(108, 32)
        Me.Maximum_Velocity_1.MaxLength = 0
        Me.Maximum_Velocity_1.Name = "Maximum_Velocity_1"
        Me.Maximum_Velocity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maximum_Velocity_1.Size = New System.Drawing.Size(60, 16)
        Me.Maximum_Velocity_1.TabIndex = 7
        Me.Maximum_Velocity_1.Text = "1000000"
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
        Me.Start_Velocity_1.Location = New System.Drawing.Point(108, 16)
        Me.Start_Velocity_1.MaxLength = 0
        Me.Start_Velocity_1.Name = "Start_Velocity_1"
        Me.Start_Velocity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Start_Velocity_1.Size = New System.Drawing.Size(60, 16)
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
        Me.Label33.Location = New System.Drawing.Point(264, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(48, 20)
        Me.Label33.TabIndex = 27
        Me.Label33.Text = "Tdec(s)"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(168, 16)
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
        Me._Label25_2.Size = New System.Drawing.Size(152, 20)
        Me._Label25_2.TabIndex = 25
        Me._Label25_2.Text = "Max  Velocity(pps)"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
	End Sub
#End Region 
End Class
