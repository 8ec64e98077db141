Partial Friend Class fouraxisoperate44
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code " 
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(fouraxisoperate44))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.Next_Axis_1 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Repeat_Mode_ON_1 = New System.Windows.Forms.RadioButton
        Me.Repeat_Mode_OFF_1 = New System.Windows.Forms.RadioButton
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.DBoolean11 = New AxADUILib.AxDBoolean
        Me.cbo_Operation_Mode_1 = New System.Windows.Forms.ComboBox
        Me.Distance1 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.DBoolean5 = New AxADUILib.AxDBoolean
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Move_Delay_1 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Next_Card_1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Vel_S_Curve_1 = New System.Windows.Forms.RadioButton
        Me.Vel_T_Curve_1 = New System.Windows.Forms.RadioButton
        Me.T_Acceleration_1 = New System.Windows.Forms.TextBox
        Me.Maximum_Velocity_1 = New System.Windows.Forms.TextBox
        Me.Start_Velocity_1 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me._Label25_2 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Save_Config = New System.Windows.Forms.Button
        Me.cbo_Operation_Mode = New System.Windows.Forms.ComboBox
        Me.Frame10 = New System.Windows.Forms.GroupBox
        Me.Next_Axis_3 = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.DBoolean13 = New AxADUILib.AxDBoolean
        Me.cbo_Operation_Mode_3 = New System.Windows.Forms.ComboBox
        Me.Distance3 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.T_Acceleration_3 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DBoolean9 = New AxADUILib.AxDBoolean
        Me.Move_Delay_3 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Next_Card_3 = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Vel_S_Curve_3 = New System.Windows.Forms.RadioButton
        Me.Vel_T_Curve_3 = New System.Windows.Forms.RadioButton
        Me.Maximum_Velocity_3 = New System.Windows.Forms.TextBox
        Me.Start_Velocity_3 = New System.Windows.Forms.TextBox
        Me._Frame5_2 = New System.Windows.Forms.GroupBox
        Me.Repeat_Mode_ON_3 = New System.Windows.Forms.RadioButton
        Me.Repeat_Mode_OFF_3 = New System.Windows.Forms.RadioButton
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Next_Axis_2 = New System.Windows.Forms.Button
        Me.DBoolean12 = New AxADUILib.AxDBoolean
        Me.cbo_Operation_Mode_2 = New System.Windows.Forms.ComboBox
        Me.Distance2 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.DBoolean8 = New AxADUILib.AxDBoolean
        Me.Move_Delay_2 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Next_Card_2 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Vel_S_Curve_2 = New System.Windows.Forms.RadioButton
        Me.Vel_T_Curve_2 = New System.Windows.Forms.RadioButton
        Me.T_Acceleration_2 = New System.Windows.Forms.TextBox
        Me.Maximum_Velocity_2 = New System.Windows.Forms.TextBox
        Me.Start_Velocity_2 = New System.Windows.Forms.TextBox
        Me._Frame5_1 = New System.Windows.Forms.GroupBox
        Me.Repeat_Mode_ON_2 = New System.Windows.Forms.RadioButton
        Me.Repeat_Mode_OFF_2 = New System.Windows.Forms.RadioButton
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Frame12 = New System.Windows.Forms.GroupBox
        Me.Next_Axis_4 = New System.Windows.Forms.Button
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.DBoolean14 = New AxADUILib.AxDBoolean
        Me.cbo_Operation_Mode_4 = New System.Windows.Forms.ComboBox
        Me.Distance4 = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.T_Acceleration_4 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DBoolean10 = New AxADUILib.AxDBoolean
        Me.Move_Delay_4 = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Next_Card_4 = New System.Windows.Forms.Button
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Vel_S_Curve_4 = New System.Windows.Forms.RadioButton
        Me.Vel_T_Curve_4 = New System.Windows.Forms.RadioButton
        Me.Maximum_Velocity_4 = New System.Windows.Forms.TextBox
        Me.Start_Velocity_4 = New System.Windows.Forms.TextBox
        Me._Frame5_3 = New System.Windows.Forms.GroupBox
        Me.Repeat_Mode_ON_4 = New System.Windows.Forms.RadioButton
        Me.Repeat_Mode_OFF_4 = New System.Windows.Forms.RadioButton
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.cmd_GO_DOWN_4 = New System.Windows.Forms.Button
        Me.cmd_STOP_4 = New System.Windows.Forms.Button
        Me.cmd_GO_UP_4 = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.cmd_GO_DOWN_3 = New System.Windows.Forms.Button
        Me.cmd_STOP_3 = New System.Windows.Forms.Button
        Me.cmd_GO_UP_3 = New System.Windows.Forms.Button
        Me.Frame9 = New System.Windows.Forms.GroupBox
        Me.cmd_GO_DOWN_1 = New System.Windows.Forms.Button
        Me.cmd_STOP_1 = New System.Windows.Forms.Button
        Me.cmd_GO_UP_1 = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cmd_GO_UP_2 = New System.Windows.Forms.Button
        Me.cmd_STOP_2 = New System.Windows.Forms.Button
        Me.cmd_GO_DOWN_2 = New System.Windows.Forms.Button
        Me.Close_Renamed = New System.Windows.Forms.Button
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Reset_RemainingPulse3 = New System.Windows.Forms.Button
        Me.Reset_RemainingPulse2 = New System.Windows.Forms.Button
        Me.Reset_RemainingPulse1 = New System.Windows.Forms.Button
        Me.Reset_RemainingPulse0 = New System.Windows.Forms.Button
        Me.RemainingPulse3 = New System.Windows.Forms.TextBox
        Me.RemainingPulse2 = New System.Windows.Forms.TextBox
        Me.RemainingPulse1 = New System.Windows.Forms.TextBox
        Me.RemainingPulse0 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Frame6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DBoolean11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBoolean5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Frame10.SuspendLayout()
        CType(Me.DBoolean13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBoolean9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me._Frame5_2.SuspendLayout()
        Me.Frame8.SuspendLayout()
        CType(Me.DBoolean12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBoolean8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me._Frame5_1.SuspendLayout()
        Me.Frame12.SuspendLayout()
        CType(Me.DBoolean14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBoolean10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        Me._Frame5_3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.Next_Axis_1)
        Me.Frame6.Controls.Add(Me.GroupBox4)
        Me.Frame6.Controls.Add(Me.Label41)
        Me.Frame6.Controls.Add(Me.Label39)
        Me.Frame6.Controls.Add(Me.Label38)
        Me.Frame6.Controls.Add(Me.Label37)
        Me.Frame6.Controls.Add(Me.Label36)
        Me.Frame6.Controls.Add(Me.DBoolean11)
        Me.Frame6.Controls.Add(Me.cbo_Operation_Mode_1)
        Me.Frame6.Controls.Add(Me.Distance1)
        Me.Frame6.Controls.Add(Me.Label29)
        Me.Frame6.Controls.Add(Me.DBoolean5)
        Me.Frame6.Controls.Add(Me.Label8)
        Me.Frame6.Controls.Add(Me.Label13)
        Me.Frame6.Controls.Add(Me.Label15)
        Me.Frame6.Controls.Add(Me.Label16)
        Me.Frame6.Controls.Add(Me.Label17)
        Me.Frame6.Controls.Add(Me.Label18)
        Me.Frame6.Controls.Add(Me.Label19)
        Me.Frame6.Controls.Add(Me.Move_Delay_1)
        Me.Frame6.Controls.Add(Me.Label27)
        Me.Frame6.Controls.Add(Me.Next_Card_1)
        Me.Frame6.Controls.Add(Me.GroupBox1)
        Me.Frame6.Controls.Add(Me.T_Acceleration_1)
        Me.Frame6.Controls.Add(Me.Maximum_Velocity_1)
        Me.Frame6.Controls.Add(Me.Start_Velocity_1)
        Me.Frame6.Controls.Add(Me.Label34)
        Me.Frame6.Controls.Add(Me._Label25_2)
        Me.Frame6.Controls.Add(Me.Label35)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame6.Location = New System.Drawing.Point(8, 8)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(368, 232)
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
        Me.Next_Axis_1.Location = New System.Drawing.Point(296, 192)
        Me.Next_Axis_1.Name = "Next_Axis_1"
        Me.Next_Axis_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis_1.Size = New System.Drawing.Size(64, 24)
        Me.Next_Axis_1.TabIndex = 131
        Me.Next_Axis_1.Text = "Next Axis"
        Me.Next_Axis_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.Repeat_Mode_ON_1)
        Me.GroupBox4.Controls.Add(Me.Repeat_Mode_OFF_1)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(168, 40)
        Me.GroupBox4.TabIndex = 130
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Repeat Mode"
        '
        'Repeat_Mode_ON_1
        '
        Me.Repeat_Mode_ON_1.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_ON_1.Checked = True
        Me.Repeat_Mode_ON_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_ON_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_ON_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_ON_1.Location = New System.Drawing.Point(96, 16)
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
        Me.Repeat_Mode_OFF_1.Location = New System.Drawing.Point(24, 16)
        Me.Repeat_Mode_OFF_1.Name = "Repeat_Mode_OFF_1"
        Me.Repeat_Mode_OFF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_OFF_1.Size = New System.Drawing.Size(40, 16)
        Me.Repeat_Mode_OFF_1.TabIndex = 2
        Me.Repeat_Mode_OFF_1.TabStop = True
        Me.Repeat_Mode_OFF_1.Text = "Off"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(240, 168)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(40, 16)
        Me.Label41.TabIndex = 129
        Me.Label41.Text = "Dcele"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(192, 168)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(40, 16)
        Me.Label39.TabIndex = 128
        Me.Label39.Text = "Acele"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(128, 168)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(64, 16)
        Me.Label38.TabIndex = 127
        Me.Label38.Text = "P_C > R5"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(64, 168)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(64, 16)
        Me.Label37.TabIndex = 126
        Me.Label37.Text = "Pre-Count"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(20, 168)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(32, 16)
        Me.Label36.TabIndex = 125
        Me.Label36.Text = "Stop"
        '
        'DBoolean11
        '
        Me.DBoolean11.ContainingControl = Me
        Me.DBoolean11.Enabled = True
        Me.DBoolean11.Location = New System.Drawing.Point(8, 144)
        Me.DBoolean11.Name = "DBoolean11"
        Me.DBoolean11.OcxState = CType(resources.GetObject("DBoolean11.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean11.Size = New System.Drawing.Size(280, 20)
        Me.DBoolean11.TabIndex = 124
        '
        'cbo_Operation_Mode_1
        '
        Me.cbo_Operation_Mode_1.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode_1.Items.AddRange(New Object() {"Relative"})
        Me.cbo_Operation_Mode_1.Location = New System.Drawing.Point(192, 24)
        Me.cbo_Operation_Mode_1.Name = "cbo_Operation_Mode_1"
        Me.cbo_Operation_Mode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Operation_Mode_1.Size = New System.Drawing.Size(168, 20)
        Me.cbo_Operation_Mode_1.TabIndex = 122
        '
        'Distance1
        '
        Me.Distance1.AcceptsReturn = True
        Me.Distance1.AutoSize = False
        Me.Distance1.BackColor = System.Drawing.SystemColors.Window
        Me.Distance1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Distance1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Distance1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Distance1.Location = New System.Drawing.Point(112, 24)
        Me.Distance1.MaxLength = 0
        Me.Distance1.Name = "Distance1"
        Me.Distance1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Distance1.Size = New System.Drawing.Size(64, 16)
        Me.Distance1.TabIndex = 121
        Me.Distance1.Text = "100000"
        Me.Distance1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(56, 19)
        Me.Label29.TabIndex = 123
        Me.Label29.Text = "Distance :"
        '
        'DBoolean5
        '
        Me.DBoolean5.ContainingControl = Me
        Me.DBoolean5.Enabled = True
        Me.DBoolean5.Location = New System.Drawing.Point(8, 184)
        Me.DBoolean5.Name = "DBoolean5"
        Me.DBoolean5.OcxState = CType(resources.GetObject("DBoolean5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean5.Size = New System.Drawing.Size(288, 20)
        Me.DBoolean5.TabIndex = 120
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(264, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(32, 12)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "SD+"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(224, 208)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(32, 12)
        Me.Label13.TabIndex = 117
        Me.Label13.Text = "SD-"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(176, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(36, 12)
        Me.Label15.TabIndex = 116
        Me.Label15.Text = "STA"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(136, 208)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(32, 12)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "STP"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(96, 208)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(40, 12)
        Me.Label17.TabIndex = 114
        Me.Label17.Text = "ORG"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(56, 208)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(32, 12)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "EL+"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(16, 208)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(32, 12)
        Me.Label19.TabIndex = 112
        Me.Label19.Text = "EL-"
        '
        'Move_Delay_1
        '
        Me.Move_Delay_1.AcceptsReturn = True
        Me.Move_Delay_1.AutoSize = False
        Me.Move_Delay_1.BackColor = System.Drawing.SystemColors.Window
        Me.Move_Delay_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Move_Delay_1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Move_Delay_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Move_Delay_1.Location = New System.Drawing.Point(296, 72)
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
        Me.Label27.Location = New System.Drawing.Point(192, 72)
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
        Me.Next_Card_1.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Next_Card_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Card_1.Location = New System.Drawing.Point(296, 152)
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
        Me.GroupBox1.Location = New System.Drawing.Point(192, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(168, 40)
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
        Me.Vel_S_Curve_1.Location = New System.Drawing.Point(96, 16)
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
        Me.Vel_T_Curve_1.Location = New System.Drawing.Point(24, 16)
        Me.Vel_T_Curve_1.Name = "Vel_T_Curve_1"
        Me.Vel_T_Curve_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_T_Curve_1.Size = New System.Drawing.Size(40, 15)
        Me.Vel_T_Curve_1.TabIndex = 2
        Me.Vel_T_Curve_1.TabStop = True
        Me.Vel_T_Curve_1.Text = "T"
        '
        'T_Acceleration_1
        '
        Me.T_Acceleration_1.AcceptsReturn = True
        Me.T_Acceleration_1.AutoSize = False
        Me.T_Acceleration_1.BackColor = System.Drawing.SystemColors.Window
        Me.T_Acceleration_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Acceleration_1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.T_Acceleration_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Acceleration_1.Location = New System.Drawing.Point(112, 72)
        Me.T_Acceleration_1.MaxLength = 0
        Me.T_Acceleration_1.Name = "T_Acceleration_1"
        Me.T_Acceleration_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Acceleration_1.Size = New System.Drawing.Size(64, 16)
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
        Me.Maximum_Velocity_1.Location = New System.Drawing.Point(296, 48)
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
        Me.Start_Velocity_1.Location = New System.Drawing.Point(112, 48)
        Me.Start_Velocity_1.MaxLength = 0
        Me.Start_Velocity_1.Name = "Start_Velocity_1"
        Me.Start_Velocity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Start_Velocity_1.Size = New System.Drawing.Size(64, 16)
        Me.Start_Velocity_1.TabIndex = 6
        Me.Start_Velocity_1.Text = "100"
        Me.Start_Velocity_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 72)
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
        Me._Label25_2.Location = New System.Drawing.Point(192, 48)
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
        Me.Label35.Location = New System.Drawing.Point(8, 48)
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
        Me.Save_Config.Location = New System.Drawing.Point(664, 568)
        Me.Save_Config.Name = "Save_Config"
        Me.Save_Config.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Save_Config.Size = New System.Drawing.Size(80, 40)
        Me.Save_Config.TabIndex = 101
        Me.Save_Config.Text = "Save"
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
        Me.cbo_Operation_Mode.Size = New System.Drawing.Size(288, 20)
        Me.cbo_Operation_Mode.TabIndex = 104
        Me.cbo_Operation_Mode.Visible = False
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.Next_Axis_3)
        Me.Frame10.Controls.Add(Me.Label28)
        Me.Frame10.Controls.Add(Me.Label31)
        Me.Frame10.Controls.Add(Me.Label32)
        Me.Frame10.Controls.Add(Me.Label33)
        Me.Frame10.Controls.Add(Me.Label42)
        Me.Frame10.Controls.Add(Me.Label43)
        Me.Frame10.Controls.Add(Me.Label44)
        Me.Frame10.Controls.Add(Me.Label22)
        Me.Frame10.Controls.Add(Me.Label23)
        Me.Frame10.Controls.Add(Me.Label24)
        Me.Frame10.Controls.Add(Me.Label25)
        Me.Frame10.Controls.Add(Me.Label26)
        Me.Frame10.Controls.Add(Me.DBoolean13)
        Me.Frame10.Controls.Add(Me.cbo_Operation_Mode_3)
        Me.Frame10.Controls.Add(Me.Distance3)
        Me.Frame10.Controls.Add(Me.Label56)
        Me.Frame10.Controls.Add(Me.T_Acceleration_3)
        Me.Frame10.Controls.Add(Me.Label1)
        Me.Frame10.Controls.Add(Me.DBoolean9)
        Me.Frame10.Controls.Add(Me.Move_Delay_3)
        Me.Frame10.Controls.Add(Me.Label51)
        Me.Frame10.Controls.Add(Me.Next_Card_3)
        Me.Frame10.Controls.Add(Me.GroupBox9)
        Me.Frame10.Controls.Add(Me.Maximum_Velocity_3)
        Me.Frame10.Controls.Add(Me.Start_Velocity_3)
        Me.Frame10.Controls.Add(Me._Frame5_2)
        Me.Frame10.Controls.Add(Me.Label59)
        Me.Frame10.Controls.Add(Me.Label60)
        Me.Frame10.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame10.Location = New System.Drawing.Point(8, 240)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(368, 232)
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
        Me.Next_Axis_3.Location = New System.Drawing.Point(296, 192)
        Me.Next_Axis_3.Name = "Next_Axis_3"
        Me.Next_Axis_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis_3.Size = New System.Drawing.Size(64, 24)
        Me.Next_Axis_3.TabIndex = 154
        Me.Next_Axis_3.Text = "Next Axis"
        Me.Next_Axis_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(264, 208)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(32, 12)
        Me.Label28.TabIndex = 153
        Me.Label28.Text = "SD+"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(224, 208)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(32, 12)
        Me.Label31.TabIndex = 152
        Me.Label31.Text = "SD-"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(176, 208)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(36, 12)
        Me.Label32.TabIndex = 151
        Me.Label32.Text = "STA"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(136, 208)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(32, 12)
        Me.Label33.TabIndex = 150
        Me.Label33.Text = "STP"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(96, 208)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(40, 12)
        Me.Label42.TabIndex = 149
        Me.Label42.Text = "ORG"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(56, 208)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(32, 12)
        Me.Label43.TabIndex = 148
        Me.Label43.Text = "EL+"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(16, 208)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(32, 12)
        Me.Label44.TabIndex = 147
        Me.Label44.Text = "EL-"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(240, 168)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(40, 16)
        Me.Label22.TabIndex = 146
        Me.Label22.Text = "Dcele"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(192, 168)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(40, 16)
        Me.Label23.TabIndex = 145
        Me.Label23.Text = "Acele"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(128, 168)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(64, 16)
        Me.Label24.TabIndex = 144
        Me.Label24.Text = "P_C > R5"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(64, 168)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(64, 16)
        Me.Label25.TabIndex = 143
        Me.Label25.Text = "Pre-Count"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(24, 168)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(32, 16)
        Me.Label26.TabIndex = 142
        Me.Label26.Text = "Stop"
        '
        'DBoolean13
        '
        Me.DBoolean13.ContainingControl = Me
        Me.DBoolean13.Enabled = True
        Me.DBoolean13.Location = New System.Drawing.Point(8, 144)
        Me.DBoolean13.Name = "DBoolean13"
        Me.DBoolean13.OcxState = CType(resources.GetObject("DBoolean13.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean13.Size = New System.Drawing.Size(280, 20)
        Me.DBoolean13.TabIndex = 141
        '
        'cbo_Operation_Mode_3
        '
        Me.cbo_Operation_Mode_3.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode_3.Items.AddRange(New Object() {"Relative"})
        Me.cbo_Operation_Mode_3.Location = New System.Drawing.Point(192, 24)
        Me.cbo_Operation_Mode_3.Name = "cbo_Operation_Mode_3"
        Me.cbo_Operation_Mode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Operation_Mode_3.Size = New System.Drawing.Size(168, 20)
        Me.cbo_Operation_Mode_3.TabIndex = 133
        '
        'Distance3
        '
        Me.Distance3.AcceptsReturn = True
        Me.Distance3.AutoSize = False
        Me.Distance3.BackColor = System.Drawing.SystemColors.Window
        Me.Distance3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Distance3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Distance3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Distance3.Location = New System.Drawing.Point(112, 24)
        Me.Distance3.MaxLength = 0
        Me.Distance3.Name = "Distance3"
        Me.Distance3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Distance3.Size = New System.Drawing.Size(64, 16)
        Me.Distance3.TabIndex = 132
        Me.Distance3.Text = "100000"
        Me.Distance3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 24)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(56, 19)
        Me.Label56.TabIndex = 134
        Me.Label56.Text = "Distance :"
        '
        'T_Acceleration_3
        '
        Me.T_Acceleration_3.AcceptsReturn = True
        Me.T_Acceleration_3.AutoSize = False
        Me.T_Acceleration_3.BackColor = System.Drawing.SystemColors.Window
        Me.T_Acceleration_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Acceleration_3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.T_Acceleration_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Acceleration_3.Location = New System.Drawing.Point(112, 72)
        Me.T_Acceleration_3.MaxLength = 0
        Me.T_Acceleration_3.Name = "T_Acceleration_3"
        Me.T_Acceleration_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Acceleration_3.Size = New System.Drawing.Size(64, 16)
        Me.T_Acceleration_3.TabIndex = 123
        Me.T_Acceleration_3.Text = "0.1"
        Me.T_Acceleration_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(48, 19)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Tacc(s)"
        '
        'DBoolean9
        '
        Me.DBoolean9.ContainingControl = Me
        Me.DBoolean9.Enabled = True
        Me.DBoolean9.Location = New System.Drawing.Point(8, 184)
        Me.DBoolean9.Name = "DBoolean9"
        Me.DBoolean9.OcxState = CType(resources.GetObject("DBoolean9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean9.Size = New System.Drawing.Size(288, 20)
        Me.DBoolean9.TabIndex = 120
        '
        'Move_Delay_3
        '
        Me.Move_Delay_3.AcceptsReturn = True
        Me.Move_Delay_3.AutoSize = False
        Me.Move_Delay_3.BackColor = System.Drawing.SystemColors.Window
        Me.Move_Delay_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Move_Delay_3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Move_Delay_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Move_Delay_3.Location = New System.Drawing.Point(296, 72)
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
        Me.Label51.Location = New System.Drawing.Point(192, 72)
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
        Me.Next_Card_3.Location = New System.Drawing.Point(296, 152)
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
        Me.GroupBox9.Location = New System.Drawing.Point(192, 96)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox9.Size = New System.Drawing.Size(168, 40)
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
        Me.Vel_S_Curve_3.Location = New System.Drawing.Point(96, 16)
        Me.Vel_S_Curve_3.Name = "Vel_S_Curve_3"
        Me.Vel_S_Curve_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_S_Curve_3.Size = New System.Drawing.Size(48, 15)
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
        Me.Vel_T_Curve_3.Location = New System.Drawing.Point(24, 16)
        Me.Vel_T_Curve_3.Name = "Vel_T_Curve_3"
        Me.Vel_T_Curve_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_T_Curve_3.Size = New System.Drawing.Size(40, 15)
        Me.Vel_T_Curve_3.TabIndex = 2
        Me.Vel_T_Curve_3.TabStop = True
        Me.Vel_T_Curve_3.Text = "T"
        '
        'Maximum_Velocity_3
        '
        Me.Maximum_Velocity_3.AcceptsReturn = True
        Me.Maximum_Velocity_3.AutoSize = False
        Me.Maximum_Velocity_3.BackColor = System.Drawing.SystemColors.Window
        Me.Maximum_Velocity_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Maximum_Velocity_3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Maximum_Velocity_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Maximum_Velocity_3.Location = New System.Drawing.Point(296, 48)
        Me.Maximum_Velocity_3.MaxLength = 0
        Me.Maximum_Velocity_3.Name = "Maximum_Velocity_3"
        Me.Maximum_Velocity_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maximum_Velocity_3.Size = New System.Drawing.Size(64, 16)
        Me.Maximum_Velocity_3.TabIndex = 7
        Me.Maximum_Velocity_3.Text = "1000"
        Me.Maximum_Velocity_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Start_Velocity_3
        '
        Me.Start_Velocity_3.AcceptsReturn = True
        Me.Start_Velocity_3.AutoSize = False
        Me.Start_Velocity_3.BackColor = System.Drawing.SystemColors.Window
        Me.Start_Velocity_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Start_Velocity_3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Start_Velocity_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Start_Velocity_3.Location = New System.Drawing.Point(112, 48)
        Me.Start_Velocity_3.MaxLength = 0
        Me.Start_Velocity_3.Name = "Start_Velocity_3"
        Me.Start_Velocity_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Start_Velocity_3.Size = New System.Drawing.Size(64, 16)
        Me.Start_Velocity_3.TabIndex = 6
        Me.Start_Velocity_3.Text = "100"
        Me.Start_Velocity_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Frame5_2
        '
        Me._Frame5_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame5_2.Controls.Add(Me.Repeat_Mode_ON_3)
        Me._Frame5_2.Controls.Add(Me.Repeat_Mode_OFF_3)
        Me._Frame5_2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame5_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame5_2.Location = New System.Drawing.Point(8, 96)
        Me._Frame5_2.Name = "_Frame5_2"
        Me._Frame5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_2.Size = New System.Drawing.Size(168, 40)
        Me._Frame5_2.TabIndex = 1
        Me._Frame5_2.TabStop = False
        Me._Frame5_2.Text = "Repeat Mode"
        '
        'Repeat_Mode_ON_3
        '
        Me.Repeat_Mode_ON_3.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_ON_3.Checked = True
        Me.Repeat_Mode_ON_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_ON_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_ON_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_ON_3.Location = New System.Drawing.Point(96, 16)
        Me.Repeat_Mode_ON_3.Name = "Repeat_Mode_ON_3"
        Me.Repeat_Mode_ON_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_ON_3.Size = New System.Drawing.Size(48, 16)
        Me.Repeat_Mode_ON_3.TabIndex = 3
        Me.Repeat_Mode_ON_3.TabStop = True
        Me.Repeat_Mode_ON_3.Text = "ON"
        '
        'Repeat_Mode_OFF_3
        '
        Me.Repeat_Mode_OFF_3.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_OFF_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_OFF_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_OFF_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_OFF_3.Location = New System.Drawing.Point(24, 16)
        Me.Repeat_Mode_OFF_3.Name = "Repeat_Mode_OFF_3"
        Me.Repeat_Mode_OFF_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_OFF_3.Size = New System.Drawing.Size(40, 16)
        Me.Repeat_Mode_OFF_3.TabIndex = 2
        Me.Repeat_Mode_OFF_3.TabStop = True
        Me.Repeat_Mode_OFF_3.Text = "Off"
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(192, 48)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(144, 20)
        Me.Label59.TabIndex = 25
        Me.Label59.Text = "Max  Velocity(pps) :"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(8, 48)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(120, 19)
        Me.Label60.TabIndex = 24
        Me.Label60.Text = "Start Velocity(pps) :"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.Label9)
        Me.Frame8.Controls.Add(Me.Label10)
        Me.Frame8.Controls.Add(Me.Label11)
        Me.Frame8.Controls.Add(Me.Label12)
        Me.Frame8.Controls.Add(Me.Label14)
        Me.Frame8.Controls.Add(Me.Label20)
        Me.Frame8.Controls.Add(Me.Label21)
        Me.Frame8.Controls.Add(Me.Label3)
        Me.Frame8.Controls.Add(Me.Label4)
        Me.Frame8.Controls.Add(Me.Label5)
        Me.Frame8.Controls.Add(Me.Label6)
        Me.Frame8.Controls.Add(Me.Label7)
        Me.Frame8.Controls.Add(Me.Next_Axis_2)
        Me.Frame8.Controls.Add(Me.DBoolean12)
        Me.Frame8.Controls.Add(Me.cbo_Operation_Mode_2)
        Me.Frame8.Controls.Add(Me.Distance2)
        Me.Frame8.Controls.Add(Me.Label40)
        Me.Frame8.Controls.Add(Me.DBoolean8)
        Me.Frame8.Controls.Add(Me.Move_Delay_2)
        Me.Frame8.Controls.Add(Me.Label30)
        Me.Frame8.Controls.Add(Me.Next_Card_2)
        Me.Frame8.Controls.Add(Me.GroupBox2)
        Me.Frame8.Controls.Add(Me.T_Acceleration_2)
        Me.Frame8.Controls.Add(Me.Maximum_Velocity_2)
        Me.Frame8.Controls.Add(Me.Start_Velocity_2)
        Me.Frame8.Controls.Add(Me._Frame5_1)
        Me.Frame8.Controls.Add(Me.Label61)
        Me.Frame8.Controls.Add(Me.Label62)
        Me.Frame8.Controls.Add(Me.Label63)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame8.Location = New System.Drawing.Point(376, 8)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(368, 232)
        Me.Frame8.TabIndex = 108
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Card 0 Axis 1"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(264, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(32, 12)
        Me.Label9.TabIndex = 144
        Me.Label9.Text = "SD+"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(224, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(32, 12)
        Me.Label10.TabIndex = 143
        Me.Label10.Text = "SD-"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(176, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(36, 12)
        Me.Label11.TabIndex = 142
        Me.Label11.Text = "STA"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(136, 208)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(32, 12)
        Me.Label12.TabIndex = 141
        Me.Label12.Text = "STP"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(96, 208)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(40, 12)
        Me.Label14.TabIndex = 140
        Me.Label14.Text = "ORG"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(56, 208)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(32, 12)
        Me.Label20.TabIndex = 139
        Me.Label20.Text = "EL+"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(16, 208)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(32, 12)
        Me.Label21.TabIndex = 138
        Me.Label21.Text = "EL-"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(240, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Dcele"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(192, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 136
        Me.Label4.Text = "Acele"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(128, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 135
        Me.Label5.Text = "P_C > R5"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(64, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 134
        Me.Label6.Text = "Pre-Count"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(24, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Stop"
        '
        'Next_Axis_2
        '
        Me.Next_Axis_2.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Axis_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Axis_2.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Next_Axis_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Axis_2.Location = New System.Drawing.Point(296, 192)
        Me.Next_Axis_2.Name = "Next_Axis_2"
        Me.Next_Axis_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis_2.Size = New System.Drawing.Size(64, 24)
        Me.Next_Axis_2.TabIndex = 132
        Me.Next_Axis_2.Text = "Next Axis"
        Me.Next_Axis_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'DBoolean12
        '
        Me.DBoolean12.ContainingControl = Me
        Me.DBoolean12.Enabled = True
        Me.DBoolean12.Location = New System.Drawing.Point(8, 144)
        Me.DBoolean12.Name = "DBoolean12"
        Me.DBoolean12.OcxState = CType(resources.GetObject("DBoolean12.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean12.Size = New System.Drawing.Size(280, 20)
        Me.DBoolean12.TabIndex = 131
        '
        'cbo_Operation_Mode_2
        '
        Me.cbo_Operation_Mode_2.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode_2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode_2.Items.AddRange(New Object() {"Relative"})
        Me.cbo_Operation_Mode_2.Location = New System.Drawing.Point(192, 24)
        Me.cbo_Operation_Mode_2.Name = "cbo_Operation_Mode_2"
        Me.cbo_Operation_Mode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Operation_Mode_2.Size = New System.Drawing.Size(168, 20)
        Me.cbo_Operation_Mode_2.TabIndex = 129
        '
        'Distance2
        '
        Me.Distance2.AcceptsReturn = True
        Me.Distance2.AutoSize = False
        Me.Distance2.BackColor = System.Drawing.SystemColors.Window
        Me.Distance2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Distance2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Distance2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Distance2.Location = New System.Drawing.Point(112, 24)
        Me.Distance2.MaxLength = 0
        Me.Distance2.Name = "Distance2"
        Me.Distance2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Distance2.Size = New System.Drawing.Size(64, 16)
        Me.Distance2.TabIndex = 128
        Me.Distance2.Text = "100000"
        Me.Distance2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(8, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(56, 19)
        Me.Label40.TabIndex = 130
        Me.Label40.Text = "Distance :"
        '
        'DBoolean8
        '
        Me.DBoolean8.ContainingControl = Me
        Me.DBoolean8.Enabled = True
        Me.DBoolean8.Location = New System.Drawing.Point(8, 184)
        Me.DBoolean8.Name = "DBoolean8"
        Me.DBoolean8.OcxState = CType(resources.GetObject("DBoolean8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean8.Size = New System.Drawing.Size(288, 20)
        Me.DBoolean8.TabIndex = 120
        '
        'Move_Delay_2
        '
        Me.Move_Delay_2.AcceptsReturn = True
        Me.Move_Delay_2.AutoSize = False
        Me.Move_Delay_2.BackColor = System.Drawing.SystemColors.Window
        Me.Move_Delay_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Move_Delay_2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Move_Delay_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Move_Delay_2.Location = New System.Drawing.Point(296, 72)
        Me.Move_Delay_2.MaxLength = 0
        Me.Move_Delay_2.Name = "Move_Delay_2"
        Me.Move_Delay_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Move_Delay_2.Size = New System.Drawing.Size(64, 16)
        Me.Move_Delay_2.TabIndex = 100
        Me.Move_Delay_2.Text = "0"
        Me.Move_Delay_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(192, 72)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(113, 19)
        Me.Label30.TabIndex = 99
        Me.Label30.Text = "Move Delay (sec) :"
        '
        'Next_Card_2
        '
        Me.Next_Card_2.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Card_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Card_2.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Next_Card_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Card_2.Location = New System.Drawing.Point(296, 152)
        Me.Next_Card_2.Name = "Next_Card_2"
        Me.Next_Card_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Card_2.Size = New System.Drawing.Size(64, 24)
        Me.Next_Card_2.TabIndex = 97
        Me.Next_Card_2.Text = "Next Card"
        Me.Next_Card_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Vel_S_Curve_2)
        Me.GroupBox2.Controls.Add(Me.Vel_T_Curve_2)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(184, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(176, 40)
        Me.GroupBox2.TabIndex = 96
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
        Me.Vel_S_Curve_2.Location = New System.Drawing.Point(104, 16)
        Me.Vel_S_Curve_2.Name = "Vel_S_Curve_2"
        Me.Vel_S_Curve_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_S_Curve_2.Size = New System.Drawing.Size(48, 15)
        Me.Vel_S_Curve_2.TabIndex = 3
        Me.Vel_S_Curve_2.TabStop = True
        Me.Vel_S_Curve_2.Text = "S"
        '
        'Vel_T_Curve_2
        '
        Me.Vel_T_Curve_2.BackColor = System.Drawing.SystemColors.Control
        Me.Vel_T_Curve_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vel_T_Curve_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_T_Curve_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_T_Curve_2.Location = New System.Drawing.Point(24, 16)
        Me.Vel_T_Curve_2.Name = "Vel_T_Curve_2"
        Me.Vel_T_Curve_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_T_Curve_2.Size = New System.Drawing.Size(40, 15)
        Me.Vel_T_Curve_2.TabIndex = 2
        Me.Vel_T_Curve_2.TabStop = True
        Me.Vel_T_Curve_2.Text = "T"
        '
        'T_Acceleration_2
        '
        Me.T_Acceleration_2.AcceptsReturn = True
        Me.T_Acceleration_2.AutoSize = False
        Me.T_Acceleration_2.BackColor = System.Drawing.SystemColors.Window
        Me.T_Acceleration_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Acceleration_2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.T_Acceleration_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Acceleration_2.Location = New System.Drawing.Point(112, 72)
        Me.T_Acceleration_2.MaxLength = 0
        Me.T_Acceleration_2.Name = "T_Acceleration_2"
        Me.T_Acceleration_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Acceleration_2.Size = New System.Drawing.Size(64, 16)
        Me.T_Acceleration_2.TabIndex = 8
        Me.T_Acceleration_2.Text = "0.1"
        Me.T_Acceleration_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Maximum_Velocity_2
        '
        Me.Maximum_Velocity_2.AcceptsReturn = True
        Me.Maximum_Velocity_2.AutoSize = False
        Me.Maximum_Velocity_2.BackColor = System.Drawing.SystemColors.Window
        Me.Maximum_Velocity_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Maximum_Velocity_2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Maximum_Velocity_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Maximum_Velocity_2.Location = New System.Drawing.Point(296, 48)
        Me.Maximum_Velocity_2.MaxLength = 0
        Me.Maximum_Velocity_2.Name = "Maximum_Velocity_2"
        Me.Maximum_Velocity_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maximum_Velocity_2.Size = New System.Drawing.Size(64, 16)
        Me.Maximum_Velocity_2.TabIndex = 7
        Me.Maximum_Velocity_2.Text = "1000"
        Me.Maximum_Velocity_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Start_Velocity_2
        '
        Me.Start_Velocity_2.AcceptsReturn = True
        Me.Start_Velocity_2.AutoSize = False
        Me.Start_Velocity_2.BackColor = System.Drawing.SystemColors.Window
        Me.Start_Velocity_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Start_Velocity_2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Start_Velocity_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Start_Velocity_2.Location = New System.Drawing.Point(112, 48)
        Me.Start_Velocity_2.MaxLength = 0
        Me.Start_Velocity_2.Name = "Start_Velocity_2"
        Me.Start_Velocity_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Start_Velocity_2.Size = New System.Drawing.Size(64, 16)
        Me.Start_Velocity_2.TabIndex = 6
        Me.Start_Velocity_2.Text = "100"
        Me.Start_Velocity_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Frame5_1
        '
        Me._Frame5_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame5_1.Controls.Add(Me.Repeat_Mode_ON_2)
        Me._Frame5_1.Controls.Add(Me.Repeat_Mode_OFF_2)
        Me._Frame5_1.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame5_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame5_1.Location = New System.Drawing.Point(8, 96)
        Me._Frame5_1.Name = "_Frame5_1"
        Me._Frame5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_1.Size = New System.Drawing.Size(168, 40)
        Me._Frame5_1.TabIndex = 1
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
        Me.Repeat_Mode_ON_2.Location = New System.Drawing.Point(96, 16)
        Me.Repeat_Mode_ON_2.Name = "Repeat_Mode_ON_2"
        Me.Repeat_Mode_ON_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_ON_2.Size = New System.Drawing.Size(48, 16)
        Me.Repeat_Mode_ON_2.TabIndex = 3
        Me.Repeat_Mode_ON_2.TabStop = True
        Me.Repeat_Mode_ON_2.Text = "ON"
        '
        'Repeat_Mode_OFF_2
        '
        Me.Repeat_Mode_OFF_2.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_OFF_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_OFF_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_OFF_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_OFF_2.Location = New System.Drawing.Point(24, 16)
        Me.Repeat_Mode_OFF_2.Name = "Repeat_Mode_OFF_2"
        Me.Repeat_Mode_OFF_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_OFF_2.Size = New System.Drawing.Size(40, 16)
        Me.Repeat_Mode_OFF_2.TabIndex = 2
        Me.Repeat_Mode_OFF_2.TabStop = True
        Me.Repeat_Mode_OFF_2.Text = "Off"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.SystemColors.Control
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 72)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(48, 19)
        Me.Label61.TabIndex = 26
        Me.Label61.Text = "Tacc(s)"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(192, 48)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(144, 20)
        Me.Label62.TabIndex = 25
        Me.Label62.Text = "Max  Velocity(pps) :"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.SystemColors.Control
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(8, 48)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(120, 19)
        Me.Label63.TabIndex = 24
        Me.Label63.Text = "Start Velocity(pps) :"
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.Next_Axis_4)
        Me.Frame12.Controls.Add(Me.Label50)
        Me.Frame12.Controls.Add(Me.Label52)
        Me.Frame12.Controls.Add(Me.Label53)
        Me.Frame12.Controls.Add(Me.Label54)
        Me.Frame12.Controls.Add(Me.Label55)
        Me.Frame12.Controls.Add(Me.Label57)
        Me.Frame12.Controls.Add(Me.Label58)
        Me.Frame12.Controls.Add(Me.Label45)
        Me.Frame12.Controls.Add(Me.Label46)
        Me.Frame12.Controls.Add(Me.Label47)
        Me.Frame12.Controls.Add(Me.Label48)
        Me.Frame12.Controls.Add(Me.Label49)
        Me.Frame12.Controls.Add(Me.DBoolean14)
        Me.Frame12.Controls.Add(Me.cbo_Operation_Mode_4)
        Me.Frame12.Controls.Add(Me.Distance4)
        Me.Frame12.Controls.Add(Me.Label79)
        Me.Frame12.Controls.Add(Me.T_Acceleration_4)
        Me.Frame12.Controls.Add(Me.Label2)
        Me.Frame12.Controls.Add(Me.DBoolean10)
        Me.Frame12.Controls.Add(Me.Move_Delay_4)
        Me.Frame12.Controls.Add(Me.Label74)
        Me.Frame12.Controls.Add(Me.Next_Card_4)
        Me.Frame12.Controls.Add(Me.GroupBox17)
        Me.Frame12.Controls.Add(Me.Maximum_Velocity_4)
        Me.Frame12.Controls.Add(Me.Start_Velocity_4)
        Me.Frame12.Controls.Add(Me._Frame5_3)
        Me.Frame12.Controls.Add(Me.Label82)
        Me.Frame12.Controls.Add(Me.Label83)
        Me.Frame12.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame12.Location = New System.Drawing.Point(376, 240)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(368, 232)
        Me.Frame12.TabIndex = 109
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Card 0 Axis 3"
        '
        'Next_Axis_4
        '
        Me.Next_Axis_4.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Axis_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Axis_4.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Next_Axis_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Axis_4.Location = New System.Drawing.Point(296, 192)
        Me.Next_Axis_4.Name = "Next_Axis_4"
        Me.Next_Axis_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis_4.Size = New System.Drawing.Size(64, 24)
        Me.Next_Axis_4.TabIndex = 155
        Me.Next_Axis_4.Text = "Next Axis"
        Me.Next_Axis_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(264, 208)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(32, 12)
        Me.Label50.TabIndex = 154
        Me.Label50.Text = "SD+"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(224, 208)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(32, 12)
        Me.Label52.TabIndex = 153
        Me.Label52.Text = "SD-"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(176, 208)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(36, 12)
        Me.Label53.TabIndex = 152
        Me.Label53.Text = "STA"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.SystemColors.Control
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(136, 208)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(32, 12)
        Me.Label54.TabIndex = 151
        Me.Label54.Text = "STP"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(96, 208)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(40, 12)
        Me.Label55.TabIndex = 150
        Me.Label55.Text = "ORG"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(56, 208)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(32, 12)
        Me.Label57.TabIndex = 149
        Me.Label57.Text = "EL+"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(16, 208)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(32, 12)
        Me.Label58.TabIndex = 148
        Me.Label58.Text = "EL-"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(240, 168)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(40, 16)
        Me.Label45.TabIndex = 147
        Me.Label45.Text = "Dcele"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(192, 168)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(40, 16)
        Me.Label46.TabIndex = 146
        Me.Label46.Text = "Acele"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(128, 168)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(64, 16)
        Me.Label47.TabIndex = 145
        Me.Label47.Text = "P_C > R5"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(64, 168)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(64, 16)
        Me.Label48.TabIndex = 144
        Me.Label48.Text = "Pre-Count"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(24, 168)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(32, 16)
        Me.Label49.TabIndex = 143
        Me.Label49.Text = "Stop"
        '
        'DBoolean14
        '
        Me.DBoolean14.ContainingControl = Me
        Me.DBoolean14.Enabled = True
        Me.DBoolean14.Location = New System.Drawing.Point(8, 144)
        Me.DBoolean14.Name = "DBoolean14"
        Me.DBoolean14.OcxState = CType(resources.GetObject("DBoolean14.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean14.Size = New System.Drawing.Size(280, 20)
        Me.DBoolean14.TabIndex = 142
        '
        'cbo_Operation_Mode_4
        '
        Me.cbo_Operation_Mode_4.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode_4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode_4.Items.AddRange(New Object() {"Relative"})
        Me.cbo_Operation_Mode_4.Location = New System.Drawing.Point(192, 24)
        Me.cbo_Operation_Mode_4.Name = "cbo_Operation_Mode_4"
        Me.cbo_Operation_Mode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Operation_Mode_4.Size = New System.Drawing.Size(168, 20)
        Me.cbo_Operation_Mode_4.TabIndex = 135
        '
        'Distance4
        '
        Me.Distance4.AcceptsReturn = True
        Me.Distance4.AutoSize = False
        Me.Distance4.BackColor = System.Drawing.SystemColors.Window
        Me.Distance4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Distance4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Distance4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Distance4.Location = New System.Drawing.Point(112, 24)
        Me.Distance4.MaxLength = 0
        Me.Distance4.Name = "Distance4"
        Me.Distance4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Distance4.Size = New System.Drawing.Size(64, 16)
        Me.Distance4.TabIndex = 134
        Me.Distance4.Text = "100000"
        Me.Distance4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.SystemColors.Control
        Me.Label79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label79.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label79.Location = New System.Drawing.Point(8, 24)
        Me.Label79.Name = "Label79"
        Me.Label79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label79.Size = New System.Drawing.Size(56, 19)
        Me.Label79.TabIndex = 136
        Me.Label79.Text = "Distance :"
        '
        'T_Acceleration_4
        '
        Me.T_Acceleration_4.AcceptsReturn = True
        Me.T_Acceleration_4.AutoSize = False
        Me.T_Acceleration_4.BackColor = System.Drawing.SystemColors.Window
        Me.T_Acceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Acceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.T_Acceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Acceleration_4.Location = New System.Drawing.Point(112, 72)
        Me.T_Acceleration_4.MaxLength = 0
        Me.T_Acceleration_4.Name = "T_Acceleration_4"
        Me.T_Acceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Acceleration_4.Size = New System.Drawing.Size(64, 16)
        Me.T_Acceleration_4.TabIndex = 125
        Me.T_Acceleration_4.Text = "0.1"
        Me.T_Acceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(48, 19)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Tacc(s)"
        '
        'DBoolean10
        '
        Me.DBoolean10.ContainingControl = Me
        Me.DBoolean10.Enabled = True
        Me.DBoolean10.Location = New System.Drawing.Point(8, 184)
        Me.DBoolean10.Name = "DBoolean10"
        Me.DBoolean10.OcxState = CType(resources.GetObject("DBoolean10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean10.Size = New System.Drawing.Size(288, 20)
        Me.DBoolean10.TabIndex = 120
        '
        'Move_Delay_4
        '
        Me.Move_Delay_4.AcceptsReturn = True
        Me.Move_Delay_4.AutoSize = False
        Me.Move_Delay_4.BackColor = System.Drawing.SystemColors.Window
        Me.Move_Delay_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Move_Delay_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Move_Delay_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Move_Delay_4.Location = New System.Drawing.Point(296, 72)
        Me.Move_Delay_4.MaxLength = 0
        Me.Move_Delay_4.Name = "Move_Delay_4"
        Me.Move_Delay_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Move_Delay_4.Size = New System.Drawing.Size(64, 16)
        Me.Move_Delay_4.TabIndex = 100
        Me.Move_Delay_4.Text = "0"
        Me.Move_Delay_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.SystemColors.Control
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(192, 72)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(113, 19)
        Me.Label74.TabIndex = 99
        Me.Label74.Text = "Move Delay (sec) :"
        '
        'Next_Card_4
        '
        Me.Next_Card_4.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Card_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Card_4.Font = New System.Drawing.Font("新細明體", 9.0!)
        Me.Next_Card_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Card_4.Location = New System.Drawing.Point(296, 152)
        Me.Next_Card_4.Name = "Next_Card_4"
        Me.Next_Card_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Card_4.Size = New System.Drawing.Size(64, 24)
        Me.Next_Card_4.TabIndex = 97
        Me.Next_Card_4.Text = "Next Card"
        Me.Next_Card_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox17.Controls.Add(Me.Vel_S_Curve_4)
        Me.GroupBox17.Controls.Add(Me.Vel_T_Curve_4)
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox17.Location = New System.Drawing.Point(192, 96)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox17.Size = New System.Drawing.Size(168, 40)
        Me.GroupBox17.TabIndex = 96
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Vel. Profile"
        '
        'Vel_S_Curve_4
        '
        Me.Vel_S_Curve_4.BackColor = System.Drawing.SystemColors.Control
        Me.Vel_S_Curve_4.Checked = True
        Me.Vel_S_Curve_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vel_S_Curve_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_S_Curve_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_S_Curve_4.Location = New System.Drawing.Point(96, 16)
        Me.Vel_S_Curve_4.Name = "Vel_S_Curve_4"
        Me.Vel_S_Curve_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_S_Curve_4.Size = New System.Drawing.Size(48, 15)
        Me.Vel_S_Curve_4.TabIndex = 3
        Me.Vel_S_Curve_4.TabStop = True
        Me.Vel_S_Curve_4.Text = "S"
        '
        'Vel_T_Curve_4
        '
        Me.Vel_T_Curve_4.BackColor = System.Drawing.SystemColors.Control
        Me.Vel_T_Curve_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vel_T_Curve_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vel_T_Curve_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vel_T_Curve_4.Location = New System.Drawing.Point(24, 16)
        Me.Vel_T_Curve_4.Name = "Vel_T_Curve_4"
        Me.Vel_T_Curve_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vel_T_Curve_4.Size = New System.Drawing.Size(40, 15)
        Me.Vel_T_Curve_4.TabIndex = 2
        Me.Vel_T_Curve_4.TabStop = True
        Me.Vel_T_Curve_4.Text = "T"
        '
        'Maximum_Velocity_4
        '
        Me.Maximum_Velocity_4.AcceptsReturn = True
        Me.Maximum_Velocity_4.AutoSize = False
        Me.Maximum_Velocity_4.BackColor = System.Drawing.SystemColors.Window
        Me.Maximum_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Maximum_Velocity_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Maximum_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Maximum_Velocity_4.Location = New System.Drawing.Point(296, 48)
        Me.Maximum_Velocity_4.MaxLength = 0
        Me.Maximum_Velocity_4.Name = "Maximum_Velocity_4"
        Me.Maximum_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maximum_Velocity_4.Size = New System.Drawing.Size(64, 16)
        Me.Maximum_Velocity_4.TabIndex = 7
        Me.Maximum_Velocity_4.Text = "1000"
        Me.Maximum_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Start_Velocity_4
        '
        Me.Start_Velocity_4.AcceptsReturn = True
        Me.Start_Velocity_4.AutoSize = False
        Me.Start_Velocity_4.BackColor = System.Drawing.SystemColors.Window
        Me.Start_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Start_Velocity_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Start_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Start_Velocity_4.Location = New System.Drawing.Point(112, 48)
        Me.Start_Velocity_4.MaxLength = 0
        Me.Start_Velocity_4.Name = "Start_Velocity_4"
        Me.Start_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Start_Velocity_4.Size = New System.Drawing.Size(64, 16)
        Me.Start_Velocity_4.TabIndex = 6
        Me.Start_Velocity_4.Text = "100"
        Me.Start_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Frame5_3
        '
        Me._Frame5_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame5_3.Controls.Add(Me.Repeat_Mode_ON_4)
        Me._Frame5_3.Controls.Add(Me.Repeat_Mode_OFF_4)
        Me._Frame5_3.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame5_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._Frame5_3.Location = New System.Drawing.Point(8, 96)
        Me._Frame5_3.Name = "_Frame5_3"
        Me._Frame5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_3.Size = New System.Drawing.Size(168, 40)
        Me._Frame5_3.TabIndex = 1
        Me._Frame5_3.TabStop = False
        Me._Frame5_3.Text = "Repeat Mode"
        '
        'Repeat_Mode_ON_4
        '
        Me.Repeat_Mode_ON_4.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_ON_4.Checked = True
        Me.Repeat_Mode_ON_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_ON_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_ON_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_ON_4.Location = New System.Drawing.Point(96, 16)
        Me.Repeat_Mode_ON_4.Name = "Repeat_Mode_ON_4"
        Me.Repeat_Mode_ON_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_ON_4.Size = New System.Drawing.Size(48, 16)
        Me.Repeat_Mode_ON_4.TabIndex = 3
        Me.Repeat_Mode_ON_4.TabStop = True
        Me.Repeat_Mode_ON_4.Text = "ON"
        '
        'Repeat_Mode_OFF_4
        '
        Me.Repeat_Mode_OFF_4.BackColor = System.Drawing.SystemColors.Control
        Me.Repeat_Mode_OFF_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Repeat_Mode_OFF_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Repeat_Mode_OFF_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Repeat_Mode_OFF_4.Location = New System.Drawing.Point(24, 16)
        Me.Repeat_Mode_OFF_4.Name = "Repeat_Mode_OFF_4"
        Me.Repeat_Mode_OFF_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repeat_Mode_OFF_4.Size = New System.Drawing.Size(40, 16)
        Me.Repeat_Mode_OFF_4.TabIndex = 2
        Me.Repeat_Mode_OFF_4.TabStop = True
        Me.Repeat_Mode_OFF_4.Text = "Off"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.SystemColors.Control
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(192, 48)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(144, 20)
        Me.Label82.TabIndex = 25
        Me.Label82.Text = "Max  Velocity(pps) :"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.SystemColors.Control
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label83.Location = New System.Drawing.Point(8, 48)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(120, 19)
        Me.Label83.TabIndex = 24
        Me.Label83.Text = "Start Velocity(pps) :"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cmd_GO_DOWN_4)
        Me.Frame5.Controls.Add(Me.cmd_STOP_4)
        Me.Frame5.Controls.Add(Me.cmd_GO_UP_4)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame5.Location = New System.Drawing.Point(216, 80)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(200, 64)
        Me.Frame5.TabIndex = 92
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Axis 3"
        '
        'cmd_GO_DOWN_4
        '
        Me.cmd_GO_DOWN_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_GO_DOWN_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_GO_DOWN_4.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GO_DOWN_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GO_DOWN_4.Location = New System.Drawing.Point(128, 24)
        Me.cmd_GO_DOWN_4.Name = "cmd_GO_DOWN_4"
        Me.cmd_GO_DOWN_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_GO_DOWN_4.Size = New System.Drawing.Size(56, 32)
        Me.cmd_GO_DOWN_4.TabIndex = 77
        Me.cmd_GO_DOWN_4.Text = "-  >>"
        '
        'cmd_STOP_4
        '
        Me.cmd_STOP_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_STOP_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_STOP_4.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_STOP_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_STOP_4.Location = New System.Drawing.Point(72, 24)
        Me.cmd_STOP_4.Name = "cmd_STOP_4"
        Me.cmd_STOP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_STOP_4.Size = New System.Drawing.Size(56, 32)
        Me.cmd_STOP_4.TabIndex = 76
        Me.cmd_STOP_4.Text = "STOP"
        '
        'cmd_GO_UP_4
        '
        Me.cmd_GO_UP_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_GO_UP_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_GO_UP_4.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GO_UP_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GO_UP_4.Location = New System.Drawing.Point(16, 24)
        Me.cmd_GO_UP_4.Name = "cmd_GO_UP_4"
        Me.cmd_GO_UP_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_GO_UP_4.Size = New System.Drawing.Size(56, 32)
        Me.cmd_GO_UP_4.TabIndex = 75
        Me.cmd_GO_UP_4.Text = "<<  +"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmd_GO_DOWN_3)
        Me.Frame4.Controls.Add(Me.cmd_STOP_3)
        Me.Frame4.Controls.Add(Me.cmd_GO_UP_3)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame4.Location = New System.Drawing.Point(8, 80)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(200, 64)
        Me.Frame4.TabIndex = 91
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Axis 2"
        '
        'cmd_GO_DOWN_3
        '
        Me.cmd_GO_DOWN_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_GO_DOWN_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_GO_DOWN_3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GO_DOWN_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GO_DOWN_3.Location = New System.Drawing.Point(128, 24)
        Me.cmd_GO_DOWN_3.Name = "cmd_GO_DOWN_3"
        Me.cmd_GO_DOWN_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_GO_DOWN_3.Size = New System.Drawing.Size(56, 32)
        Me.cmd_GO_DOWN_3.TabIndex = 77
        Me.cmd_GO_DOWN_3.Text = "-  >>"
        '
        'cmd_STOP_3
        '
        Me.cmd_STOP_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_STOP_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_STOP_3.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_STOP_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_STOP_3.Location = New System.Drawing.Point(72, 24)
        Me.cmd_STOP_3.Name = "cmd_STOP_3"
        Me.cmd_STOP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_STOP_3.Size = New System.Drawing.Size(56, 32)
        Me.cmd_STOP_3.TabIndex = 76
        Me.cmd_STOP_3.Text = "STOP"
        '
        'cmd_GO_UP_3
        '
        Me.cmd_GO_UP_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_GO_UP_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_GO_UP_3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GO_UP_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GO_UP_3.Location = New System.Drawing.Point(16, 24)
        Me.cmd_GO_UP_3.Name = "cmd_GO_UP_3"
        Me.cmd_GO_UP_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_GO_UP_3.Size = New System.Drawing.Size(56, 32)
        Me.cmd_GO_UP_3.TabIndex = 75
        Me.cmd_GO_UP_3.Text = "<<  +"
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.cmd_GO_DOWN_1)
        Me.Frame9.Controls.Add(Me.cmd_STOP_1)
        Me.Frame9.Controls.Add(Me.cmd_GO_UP_1)
        Me.Frame9.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame9.Location = New System.Drawing.Point(8, 16)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(200, 64)
        Me.Frame9.TabIndex = 74
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Axis 0"
        '
        'cmd_GO_DOWN_1
        '
        Me.cmd_GO_DOWN_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_GO_DOWN_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_GO_DOWN_1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GO_DOWN_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GO_DOWN_1.Location = New System.Drawing.Point(128, 24)
        Me.cmd_GO_DOWN_1.Name = "cmd_GO_DOWN_1"
        Me.cmd_GO_DOWN_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_GO_DOWN_1.Size = New System.Drawing.Size(56, 32)
        Me.cmd_GO_DOWN_1.TabIndex = 77
        Me.cmd_GO_DOWN_1.Text = "-  >>"
        '
        'cmd_STOP_1
        '
        Me.cmd_STOP_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_STOP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_STOP_1.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_STOP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_STOP_1.Location = New System.Drawing.Point(72, 24)
        Me.cmd_STOP_1.Name = "cmd_STOP_1"
        Me.cmd_STOP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_STOP_1.Size = New System.Drawing.Size(56, 32)
        Me.cmd_STOP_1.TabIndex = 76
        Me.cmd_STOP_1.Text = "STOP"
        '
        'cmd_GO_UP_1
        '
        Me.cmd_GO_UP_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_GO_UP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_GO_UP_1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GO_UP_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GO_UP_1.Location = New System.Drawing.Point(16, 24)
        Me.cmd_GO_UP_1.Name = "cmd_GO_UP_1"
        Me.cmd_GO_UP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_GO_UP_1.Size = New System.Drawing.Size(56, 32)
        Me.cmd_GO_UP_1.TabIndex = 75
        Me.cmd_GO_UP_1.Text = "<<  +"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmd_GO_UP_2)
        Me.Frame2.Controls.Add(Me.cmd_STOP_2)
        Me.Frame2.Controls.Add(Me.cmd_GO_DOWN_2)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 10.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame2.Location = New System.Drawing.Point(216, 16)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(200, 64)
        Me.Frame2.TabIndex = 65
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Axis 1"
        '
        'cmd_GO_UP_2
        '
        Me.cmd_GO_UP_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_GO_UP_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_GO_UP_2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GO_UP_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GO_UP_2.Location = New System.Drawing.Point(16, 24)
        Me.cmd_GO_UP_2.Name = "cmd_GO_UP_2"
        Me.cmd_GO_UP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_GO_UP_2.Size = New System.Drawing.Size(56, 32)
        Me.cmd_GO_UP_2.TabIndex = 68
        Me.cmd_GO_UP_2.Text = "<<  +"
        '
        'cmd_STOP_2
        '
        Me.cmd_STOP_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_STOP_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_STOP_2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_STOP_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_STOP_2.Location = New System.Drawing.Point(72, 24)
        Me.cmd_STOP_2.Name = "cmd_STOP_2"
        Me.cmd_STOP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_STOP_2.Size = New System.Drawing.Size(56, 32)
        Me.cmd_STOP_2.TabIndex = 67
        Me.cmd_STOP_2.Text = "STOP"
        '
        'cmd_GO_DOWN_2
        '
        Me.cmd_GO_DOWN_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_GO_DOWN_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_GO_DOWN_2.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_GO_DOWN_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GO_DOWN_2.Location = New System.Drawing.Point(128, 24)
        Me.cmd_GO_DOWN_2.Name = "cmd_GO_DOWN_2"
        Me.cmd_GO_DOWN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_GO_DOWN_2.Size = New System.Drawing.Size(56, 32)
        Me.cmd_GO_DOWN_2.TabIndex = 66
        Me.cmd_GO_DOWN_2.Text = "-  >>"
        '
        'Close_Renamed
        '
        Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Close_Renamed.Location = New System.Drawing.Point(56, 32)
        Me.Close_Renamed.Name = "Close_Renamed"
        Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Close_Renamed.Size = New System.Drawing.Size(96, 44)
        Me.Close_Renamed.TabIndex = 102
        Me.Close_Renamed.Text = "Close"
        Me.Close_Renamed.Visible = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Frame5)
        Me.Frame3.Controls.Add(Me.Frame4)
        Me.Frame3.Controls.Add(Me.Frame9)
        Me.Frame3.Controls.Add(Me.Frame2)
        Me.Frame3.Controls.Add(Me.Close_Renamed)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame3.Location = New System.Drawing.Point(232, 472)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(424, 152)
        Me.Frame3.TabIndex = 60
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Operate"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Reset_RemainingPulse3)
        Me.GroupBox3.Controls.Add(Me.Reset_RemainingPulse2)
        Me.GroupBox3.Controls.Add(Me.Reset_RemainingPulse1)
        Me.GroupBox3.Controls.Add(Me.Reset_RemainingPulse0)
        Me.GroupBox3.Controls.Add(Me.RemainingPulse3)
        Me.GroupBox3.Controls.Add(Me.RemainingPulse2)
        Me.GroupBox3.Controls.Add(Me.RemainingPulse1)
        Me.GroupBox3.Controls.Add(Me.RemainingPulse0)
        Me.GroupBox3.Controls.Add(Me.Label67)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.Label64)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 472)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(216, 152)
        Me.GroupBox3.TabIndex = 113
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Remaining Pulse"
        '
        'Reset_RemainingPulse3
        '
        Me.Reset_RemainingPulse3.BackColor = System.Drawing.SystemColors.Control
        Me.Reset_RemainingPulse3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Reset_RemainingPulse3.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reset_RemainingPulse3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Reset_RemainingPulse3.Location = New System.Drawing.Point(152, 120)
        Me.Reset_RemainingPulse3.Name = "Reset_RemainingPulse3"
        Me.Reset_RemainingPulse3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Reset_RemainingPulse3.Size = New System.Drawing.Size(56, 24)
        Me.Reset_RemainingPulse3.TabIndex = 159
        Me.Reset_RemainingPulse3.Text = "Reset"
        '
        'Reset_RemainingPulse2
        '
        Me.Reset_RemainingPulse2.BackColor = System.Drawing.SystemColors.Control
        Me.Reset_RemainingPulse2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Reset_RemainingPulse2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reset_RemainingPulse2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Reset_RemainingPulse2.Location = New System.Drawing.Point(152, 88)
        Me.Reset_RemainingPulse2.Name = "Reset_RemainingPulse2"
        Me.Reset_RemainingPulse2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Reset_RemainingPulse2.Size = New System.Drawing.Size(56, 24)
        Me.Reset_RemainingPulse2.TabIndex = 158
        Me.Reset_RemainingPulse2.Text = "Reset"
        '
        'Reset_RemainingPulse1
        '
        Me.Reset_RemainingPulse1.BackColor = System.Drawing.SystemColors.Control
        Me.Reset_RemainingPulse1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Reset_RemainingPulse1.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reset_RemainingPulse1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Reset_RemainingPulse1.Location = New System.Drawing.Point(152, 56)
        Me.Reset_RemainingPulse1.Name = "Reset_RemainingPulse1"
        Me.Reset_RemainingPulse1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Reset_RemainingPulse1.Size = New System.Drawing.Size(56, 24)
        Me.Reset_RemainingPulse1.TabIndex = 157
        Me.Reset_RemainingPulse1.Text = "Reset"
        '
        'Reset_RemainingPulse0
        '
        Me.Reset_RemainingPulse0.BackColor = System.Drawing.SystemColors.Control
        Me.Reset_RemainingPulse0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Reset_RemainingPulse0.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reset_RemainingPulse0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Reset_RemainingPulse0.Location = New System.Drawing.Point(152, 24)
        Me.Reset_RemainingPulse0.Name = "Reset_RemainingPulse0"
        Me.Reset_RemainingPulse0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Reset_RemainingPulse0.Size = New System.Drawing.Size(56, 24)
        Me.Reset_RemainingPulse0.TabIndex = 156
        Me.Reset_RemainingPulse0.Text = "Reset"
        '
        'RemainingPulse3
        '
        Me.RemainingPulse3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.RemainingPulse3.Location = New System.Drawing.Point(56, 120)
        Me.RemainingPulse3.Name = "RemainingPulse3"
        Me.RemainingPulse3.Size = New System.Drawing.Size(88, 21)
        Me.RemainingPulse3.TabIndex = 155
        Me.RemainingPulse3.Text = "0"
        '
        'RemainingPulse2
        '
        Me.RemainingPulse2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.RemainingPulse2.Location = New System.Drawing.Point(56, 88)
        Me.RemainingPulse2.Name = "RemainingPulse2"
        Me.RemainingPulse2.Size = New System.Drawing.Size(88, 21)
        Me.RemainingPulse2.TabIndex = 154
        Me.RemainingPulse2.Text = "0"
        '
        'RemainingPulse1
        '
        Me.RemainingPulse1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.RemainingPulse1.Location = New System.Drawing.Point(56, 56)
        Me.RemainingPulse1.Name = "RemainingPulse1"
        Me.RemainingPulse1.Size = New System.Drawing.Size(88, 21)
        Me.RemainingPulse1.TabIndex = 153
        Me.RemainingPulse1.Text = "0"
        '
        'RemainingPulse0
        '
        Me.RemainingPulse0.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.RemainingPulse0.Location = New System.Drawing.Point(56, 24)
        Me.RemainingPulse0.Name = "RemainingPulse0"
        Me.RemainingPulse0.Size = New System.Drawing.Size(88, 21)
        Me.RemainingPulse0.TabIndex = 152
        Me.RemainingPulse0.Text = "0"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.SystemColors.Control
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(8, 124)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(48, 16)
        Me.Label67.TabIndex = 151
        Me.Label67.Text = "Axis 3:"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.SystemColors.Control
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label66.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(8, 92)
        Me.Label66.Name = "Label66"
        Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label66.Size = New System.Drawing.Size(48, 16)
        Me.Label66.TabIndex = 150
        Me.Label66.Text = "Axis 2:"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.SystemColors.Control
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(8, 60)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(48, 16)
        Me.Label65.TabIndex = 149
        Me.Label65.Text = "Axis 1:"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.SystemColors.Control
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(8, 28)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(48, 16)
        Me.Label64.TabIndex = 148
        Me.Label64.Text = "Axis 0:"
        '
        'fouraxisoperate44
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(754, 626)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Frame12)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.Save_Config)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.cbo_Operation_Mode)
        Me.Controls.Add(Me.Frame3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(260, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fouraxisoperate44"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "8144 Four-Axis Operation"
        Me.Frame6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DBoolean11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBoolean5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        CType(Me.DBoolean13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBoolean9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me._Frame5_2.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        CType(Me.DBoolean12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBoolean8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me._Frame5_1.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        CType(Me.DBoolean14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBoolean10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me._Frame5_3.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
