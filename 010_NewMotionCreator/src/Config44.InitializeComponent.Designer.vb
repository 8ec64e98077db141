Option Strict Off
Option Explicit On
Partial Class Config44
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Config44))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Save_Config = New System.Windows.Forms.Button()
        Me.Close_Renamed = New System.Windows.Forms.Button()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.grp_SD_Singal_Enable_1 = New System.Windows.Forms.RadioButton()
        Me.grp_SD_Singal_Enable_0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grp_IO_Sensitivity_1 = New System.Windows.Forms.RadioButton()
        Me.grp_IO_Sensitivity_0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.grp_LIMIT_Logic_1 = New System.Windows.Forms.RadioButton()
        Me.grp_LIMIT_Logic_0 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Configurate_Card_Label = New System.Windows.Forms.Label()
        Me.Configurate_Axis_Label = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.IO_Config_1 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.grp_PulseLogic_1 = New System.Windows.Forms.RadioButton()
        Me.grp_PulseLogic_0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.grp_PLS_outmode_0 = New System.Windows.Forms.RadioButton()
        Me.grp_PLS_outmode_1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.grp_ORG_Stop_Enable_1 = New System.Windows.Forms.RadioButton()
        Me.grp_ORG_Stop_Enable_0 = New System.Windows.Forms.RadioButton()
        Me.INT_Config = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grp_di_int_factor_15 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grp_di_int_factor_14 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grp_di_int_factor_13 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grp_di_int_factor_0 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_1 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_2 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_3 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_4 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_5 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_6 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_7 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_8 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_9 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_10 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_11 = New System.Windows.Forms.CheckBox()
        Me.grp_di_int_factor_12 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._Label3_3 = New System.Windows.Forms.Label()
        Me._Label3_4 = New System.Windows.Forms.Label()
        Me._Label3_5 = New System.Windows.Forms.Label()
        Me._Label3_6 = New System.Windows.Forms.Label()
        Me._Label3_7 = New System.Windows.Forms.Label()
        Me._Label3_8 = New System.Windows.Forms.Label()
        Me._Label3_9 = New System.Windows.Forms.Label()
        Me._Label3_10 = New System.Windows.Forms.Label()
        Me._Label3_11 = New System.Windows.Forms.Label()
        Me._Label3_12 = New System.Windows.Forms.Label()
        Me.grp_chk_int_factor = New System.Windows.Forms.GroupBox()
        Me.grp_chk_int_factor_0 = New System.Windows.Forms.CheckBox()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me.Next_Card = New System.Windows.Forms.Button()
        Me.Next_Axis = New System.Windows.Forms.Button()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.DBoolean4 = New AxADUILib.AxDBoolean()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame5.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.IO_Config_1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.INT_Config.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grp_chk_int_factor.SuspendLayout()
        Me.Frame9.SuspendLayout()
        CType(Me.DBoolean4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Save_Config
        '
        Me.Save_Config.BackColor = System.Drawing.SystemColors.Control
        Me.Save_Config.Cursor = System.Windows.Forms.Cursors.Default
        Me.Save_Config.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save_Config.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Save_Config.Location = New System.Drawing.Point(624, 536)
        Me.Save_Config.Name = "Save_Config"
        Me.Save_Config.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Save_Config.Size = New System.Drawing.Size(120, 48)
        Me.Save_Config.TabIndex = 60
        Me.Save_Config.Text = "Save Config"
        '
        'Close_Renamed
        '
        Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Close_Renamed.Location = New System.Drawing.Point(504, 568)
        Me.Close_Renamed.Name = "Close_Renamed"
        Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Close_Renamed.Size = New System.Drawing.Size(112, 48)
        Me.Close_Renamed.TabIndex = 59
        Me.Close_Renamed.Text = "Close"
        Me.Close_Renamed.Visible = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.GroupBox11)
        Me.Frame5.Controls.Add(Me.GroupBox1)
        Me.Frame5.Controls.Add(Me.GroupBox5)
        Me.Frame5.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame5.Location = New System.Drawing.Point(8, 8)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(296, 464)
        Me.Frame5.TabIndex = 31
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Mech Signal"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox11.Controls.Add(Me.GroupBox12)
        Me.GroupBox11.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(16, 232)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox11.Size = New System.Drawing.Size(264, 88)
        Me.GroupBox11.TabIndex = 66
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "SD_Singal"
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Controls.Add(Me.grp_SD_Singal_Enable_1)
        Me.GroupBox12.Controls.Add(Me.grp_SD_Singal_Enable_0)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox12.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox12.Size = New System.Drawing.Size(248, 48)
        Me.GroupBox12.TabIndex = 49
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Enable/Disable"
        '
        'grp_SD_Singal_Enable_1
        '
        Me.grp_SD_Singal_Enable_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SD_Singal_Enable_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SD_Singal_Enable_1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_SD_Singal_Enable_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SD_Singal_Enable_1.Location = New System.Drawing.Point(120, 21)
        Me.grp_SD_Singal_Enable_1.Name = "grp_SD_Singal_Enable_1"
        Me.grp_SD_Singal_Enable_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SD_Singal_Enable_1.Size = New System.Drawing.Size(100, 18)
        Me.grp_SD_Singal_Enable_1.TabIndex = 41
        Me.grp_SD_Singal_Enable_1.TabStop = True
        Me.grp_SD_Singal_Enable_1.Text = "Enable"
        '
        'grp_SD_Singal_Enable_0
        '
        Me.grp_SD_Singal_Enable_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_SD_Singal_Enable_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_SD_Singal_Enable_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_SD_Singal_Enable_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_SD_Singal_Enable_0.Location = New System.Drawing.Point(16, 21)
        Me.grp_SD_Singal_Enable_0.Name = "grp_SD_Singal_Enable_0"
        Me.grp_SD_Singal_Enable_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_SD_Singal_Enable_0.Size = New System.Drawing.Size(100, 18)
        Me.grp_SD_Singal_Enable_0.TabIndex = 40
        Me.grp_SD_Singal_Enable_0.TabStop = True
        Me.grp_SD_Singal_Enable_0.Text = "Disable"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(264, 88)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "M_IO_Sensitivity"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.grp_IO_Sensitivity_1)
        Me.GroupBox3.Controls.Add(Me.grp_IO_Sensitivity_0)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(248, 48)
        Me.GroupBox3.TabIndex = 49
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "High/Low"
        '
        'grp_IO_Sensitivity_1
        '
        Me.grp_IO_Sensitivity_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_IO_Sensitivity_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_IO_Sensitivity_1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_IO_Sensitivity_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_IO_Sensitivity_1.Location = New System.Drawing.Point(120, 18)
        Me.grp_IO_Sensitivity_1.Name = "grp_IO_Sensitivity_1"
        Me.grp_IO_Sensitivity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_IO_Sensitivity_1.Size = New System.Drawing.Size(104, 27)
        Me.grp_IO_Sensitivity_1.TabIndex = 41
        Me.grp_IO_Sensitivity_1.TabStop = True
        Me.grp_IO_Sensitivity_1.Text = "High Sensitivity"
        '
        'grp_IO_Sensitivity_0
        '
        Me.grp_IO_Sensitivity_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_IO_Sensitivity_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_IO_Sensitivity_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_IO_Sensitivity_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_IO_Sensitivity_0.Location = New System.Drawing.Point(16, 18)
        Me.grp_IO_Sensitivity_0.Name = "grp_IO_Sensitivity_0"
        Me.grp_IO_Sensitivity_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_IO_Sensitivity_0.Size = New System.Drawing.Size(104, 27)
        Me.grp_IO_Sensitivity_0.TabIndex = 40
        Me.grp_IO_Sensitivity_0.TabStop = True
        Me.grp_IO_Sensitivity_0.Text = "Low Sensitivity"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(264, 88)
        Me.GroupBox5.TabIndex = 60
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "EL"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me.grp_LIMIT_Logic_1)
        Me.GroupBox6.Controls.Add(Me.grp_LIMIT_Logic_0)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox6.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox6.Size = New System.Drawing.Size(248, 48)
        Me.GroupBox6.TabIndex = 49
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Logic"
        '
        'grp_LIMIT_Logic_1
        '
        Me.grp_LIMIT_Logic_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_LIMIT_Logic_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_LIMIT_Logic_1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_LIMIT_Logic_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_LIMIT_Logic_1.Location = New System.Drawing.Point(120, 21)
        Me.grp_LIMIT_Logic_1.Name = "grp_LIMIT_Logic_1"
        Me.grp_LIMIT_Logic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_LIMIT_Logic_1.Size = New System.Drawing.Size(100, 18)
        Me.grp_LIMIT_Logic_1.TabIndex = 41
        Me.grp_LIMIT_Logic_1.TabStop = True
        Me.grp_LIMIT_Logic_1.Text = "Active High"
        '
        'grp_LIMIT_Logic_0
        '
        Me.grp_LIMIT_Logic_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_LIMIT_Logic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_LIMIT_Logic_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_LIMIT_Logic_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_LIMIT_Logic_0.Location = New System.Drawing.Point(16, 21)
        Me.grp_LIMIT_Logic_0.Name = "grp_LIMIT_Logic_0"
        Me.grp_LIMIT_Logic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_LIMIT_Logic_0.Size = New System.Drawing.Size(100, 18)
        Me.grp_LIMIT_Logic_0.TabIndex = 40
        Me.grp_LIMIT_Logic_0.TabStop = True
        Me.grp_LIMIT_Logic_0.Text = "Active Low"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(112, 39)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "PCI-8144"
        '
        'Configurate_Card_Label
        '
        Me.Configurate_Card_Label.BackColor = System.Drawing.SystemColors.Control
        Me.Configurate_Card_Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Configurate_Card_Label.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Configurate_Card_Label.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Configurate_Card_Label.Location = New System.Drawing.Point(160, 8)
        Me.Configurate_Card_Label.Name = "Configurate_Card_Label"
        Me.Configurate_Card_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Configurate_Card_Label.Size = New System.Drawing.Size(240, 38)
        Me.Configurate_Card_Label.TabIndex = 77
        Me.Configurate_Card_Label.Text = "Card no : Card 0 "
        '
        'Configurate_Axis_Label
        '
        Me.Configurate_Axis_Label.BackColor = System.Drawing.SystemColors.Control
        Me.Configurate_Axis_Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Configurate_Axis_Label.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Configurate_Axis_Label.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Configurate_Axis_Label.Location = New System.Drawing.Point(408, 8)
        Me.Configurate_Axis_Label.Name = "Configurate_Axis_Label"
        Me.Configurate_Axis_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Configurate_Axis_Label.Size = New System.Drawing.Size(240, 38)
        Me.Configurate_Axis_Label.TabIndex = 76
        Me.Configurate_Axis_Label.Text = "Axis no : Axis 0 "
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.IO_Config_1)
        Me.TabControl1.Controls.Add(Me.INT_Config)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(24, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(592, 544)
        Me.TabControl1.TabIndex = 78
        '
        'IO_Config_1
        '
        Me.IO_Config_1.Controls.Add(Me.GroupBox13)
        Me.IO_Config_1.Controls.Add(Me.GroupBox8)
        Me.IO_Config_1.Controls.Add(Me.Frame5)
        Me.IO_Config_1.Location = New System.Drawing.Point(4, 25)
        Me.IO_Config_1.Name = "IO_Config_1"
        Me.IO_Config_1.Size = New System.Drawing.Size(584, 515)
        Me.IO_Config_1.TabIndex = 0
        Me.IO_Config_1.Tag = "IO_Config"
        Me.IO_Config_1.Text = "IO_Config_1"
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox13.Controls.Add(Me.GroupBox10)
        Me.GroupBox13.Controls.Add(Me.GroupBox14)
        Me.GroupBox13.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox13.Location = New System.Drawing.Point(320, 144)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox13.Size = New System.Drawing.Size(264, 328)
        Me.GroupBox13.TabIndex = 33
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Pulse Output Setting"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox10.Controls.Add(Me.grp_PulseLogic_1)
        Me.GroupBox10.Controls.Add(Me.grp_PulseLogic_0)
        Me.GroupBox10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox10.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox10.Location = New System.Drawing.Point(16, 112)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox10.Size = New System.Drawing.Size(232, 64)
        Me.GroupBox10.TabIndex = 50
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Pulse_Logic"
        '
        'grp_PulseLogic_1
        '
        Me.grp_PulseLogic_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_PulseLogic_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_PulseLogic_1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_PulseLogic_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_PulseLogic_1.Location = New System.Drawing.Point(128, 32)
        Me.grp_PulseLogic_1.Name = "grp_PulseLogic_1"
        Me.grp_PulseLogic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_PulseLogic_1.Size = New System.Drawing.Size(88, 18)
        Me.grp_PulseLogic_1.TabIndex = 41
        Me.grp_PulseLogic_1.TabStop = True
        Me.grp_PulseLogic_1.Text = "Active High"
        '
        'grp_PulseLogic_0
        '
        Me.grp_PulseLogic_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_PulseLogic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_PulseLogic_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_PulseLogic_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_PulseLogic_0.Location = New System.Drawing.Point(24, 32)
        Me.grp_PulseLogic_0.Name = "grp_PulseLogic_0"
        Me.grp_PulseLogic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_PulseLogic_0.Size = New System.Drawing.Size(88, 18)
        Me.grp_PulseLogic_0.TabIndex = 40
        Me.grp_PulseLogic_0.TabStop = True
        Me.grp_PulseLogic_0.Text = "Active Low"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.grp_PLS_outmode_0)
        Me.GroupBox14.Controls.Add(Me.grp_PLS_outmode_1)
        Me.GroupBox14.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox14.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox14.Location = New System.Drawing.Point(16, 32)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(232, 64)
        Me.GroupBox14.TabIndex = 4
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Pulse_Mode"
        '
        'grp_PLS_outmode_0
        '
        Me.grp_PLS_outmode_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_PLS_outmode_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_PLS_outmode_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_PLS_outmode_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_PLS_outmode_0.Location = New System.Drawing.Point(24, 32)
        Me.grp_PLS_outmode_0.Name = "grp_PLS_outmode_0"
        Me.grp_PLS_outmode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_PLS_outmode_0.Size = New System.Drawing.Size(80, 24)
        Me.grp_PLS_outmode_0.TabIndex = 2
        Me.grp_PLS_outmode_0.TabStop = True
        Me.grp_PLS_outmode_0.Text = "CW/CCW"
        '
        'grp_PLS_outmode_1
        '
        Me.grp_PLS_outmode_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_PLS_outmode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_PLS_outmode_1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_PLS_outmode_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_PLS_outmode_1.Location = New System.Drawing.Point(128, 32)
        Me.grp_PLS_outmode_1.Name = "grp_PLS_outmode_1"
        Me.grp_PLS_outmode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_PLS_outmode_1.Size = New System.Drawing.Size(80, 24)
        Me.grp_PLS_outmode_1.TabIndex = 3
        Me.grp_PLS_outmode_1.TabStop = True
        Me.grp_PLS_outmode_1.Text = "OUT/DIR"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me.GroupBox4)
        Me.GroupBox8.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox8.Location = New System.Drawing.Point(320, 8)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox8.Size = New System.Drawing.Size(264, 128)
        Me.GroupBox8.TabIndex = 32
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Return Home Mode"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox4.Size = New System.Drawing.Size(248, 88)
        Me.GroupBox4.TabIndex = 63
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ORG_Stop"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.Controls.Add(Me.grp_ORG_Stop_Enable_1)
        Me.GroupBox7.Controls.Add(Me.grp_ORG_Stop_Enable_0)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox7.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox7.Size = New System.Drawing.Size(232, 48)
        Me.GroupBox7.TabIndex = 49
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Enable/Disable"
        '
        'grp_ORG_Stop_Enable_1
        '
        Me.grp_ORG_Stop_Enable_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_ORG_Stop_Enable_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_ORG_Stop_Enable_1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_ORG_Stop_Enable_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_ORG_Stop_Enable_1.Location = New System.Drawing.Point(120, 21)
        Me.grp_ORG_Stop_Enable_1.Name = "grp_ORG_Stop_Enable_1"
        Me.grp_ORG_Stop_Enable_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_ORG_Stop_Enable_1.Size = New System.Drawing.Size(100, 18)
        Me.grp_ORG_Stop_Enable_1.TabIndex = 41
        Me.grp_ORG_Stop_Enable_1.TabStop = True
        Me.grp_ORG_Stop_Enable_1.Text = "Enable"
        '
        'grp_ORG_Stop_Enable_0
        '
        Me.grp_ORG_Stop_Enable_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_ORG_Stop_Enable_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_ORG_Stop_Enable_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_ORG_Stop_Enable_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_ORG_Stop_Enable_0.Location = New System.Drawing.Point(16, 21)
        Me.grp_ORG_Stop_Enable_0.Name = "grp_ORG_Stop_Enable_0"
        Me.grp_ORG_Stop_Enable_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_ORG_Stop_Enable_0.Size = New System.Drawing.Size(100, 18)
        Me.grp_ORG_Stop_Enable_0.TabIndex = 40
        Me.grp_ORG_Stop_Enable_0.TabStop = True
        Me.grp_ORG_Stop_Enable_0.Text = "Disable"
        '
        'INT_Config
        '
        Me.INT_Config.Controls.Add(Me.GroupBox2)
        Me.INT_Config.Controls.Add(Me.grp_chk_int_factor)
        Me.INT_Config.Location = New System.Drawing.Point(4, 25)
        Me.INT_Config.Name = "INT_Config"
        Me.INT_Config.Size = New System.Drawing.Size(584, 515)
        Me.INT_Config.TabIndex = 1
        Me.INT_Config.Tag = "INT_Config"
        Me.INT_Config.Text = "Interrupt_Config"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_15)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_14)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_13)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_0)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_1)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_2)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_3)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_4)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_5)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_6)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_7)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_8)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_9)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_10)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_11)
        Me.GroupBox2.Controls.Add(Me.grp_di_int_factor_12)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me._Label3_3)
        Me.GroupBox2.Controls.Add(Me._Label3_4)
        Me.GroupBox2.Controls.Add(Me._Label3_5)
        Me.GroupBox2.Controls.Add(Me._Label3_6)
        Me.GroupBox2.Controls.Add(Me._Label3_7)
        Me.GroupBox2.Controls.Add(Me._Label3_8)
        Me.GroupBox2.Controls.Add(Me._Label3_9)
        Me.GroupBox2.Controls.Add(Me._Label3_10)
        Me.GroupBox2.Controls.Add(Me._Label3_11)
        Me.GroupBox2.Controls.Add(Me._Label3_12)
        Me.GroupBox2.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(24, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(224, 456)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GPIO INT Factor"
        '
        'grp_di_int_factor_15
        '
        Me.grp_di_int_factor_15.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_15.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_15.Location = New System.Drawing.Point(56, 392)
        Me.grp_di_int_factor_15.Name = "grp_di_int_factor_15"
        Me.grp_di_int_factor_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_15.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_15.TabIndex = 50
        Me.grp_di_int_factor_15.Text = "DI7 Falling"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 396)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(37, 15)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Bit 15"
        '
        'grp_di_int_factor_14
        '
        Me.grp_di_int_factor_14.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_14.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_14.Location = New System.Drawing.Point(56, 368)
        Me.grp_di_int_factor_14.Name = "grp_di_int_factor_14"
        Me.grp_di_int_factor_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_14.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_14.TabIndex = 48
        Me.grp_di_int_factor_14.Text = "DI6 Falling"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 372)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(37, 15)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Bit 14"
        '
        'grp_di_int_factor_13
        '
        Me.grp_di_int_factor_13.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_13.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_13.Location = New System.Drawing.Point(56, 344)
        Me.grp_di_int_factor_13.Name = "grp_di_int_factor_13"
        Me.grp_di_int_factor_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_13.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_13.TabIndex = 46
        Me.grp_di_int_factor_13.Text = "DI5 Falling"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 348)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(37, 15)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "Bit 13"
        '
        'grp_di_int_factor_0
        '
        Me.grp_di_int_factor_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_0.Location = New System.Drawing.Point(56, 32)
        Me.grp_di_int_factor_0.Name = "grp_di_int_factor_0"
        Me.grp_di_int_factor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_0.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_0.TabIndex = 32
        Me.grp_di_int_factor_0.Text = "DI0 Rising"
        '
        'grp_di_int_factor_1
        '
        Me.grp_di_int_factor_1.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_1.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_1.Location = New System.Drawing.Point(56, 56)
        Me.grp_di_int_factor_1.Name = "grp_di_int_factor_1"
        Me.grp_di_int_factor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_1.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_1.TabIndex = 31
        Me.grp_di_int_factor_1.Text = "DI1 Rising"
        '
        'grp_di_int_factor_2
        '
        Me.grp_di_int_factor_2.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_2.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_2.Location = New System.Drawing.Point(56, 80)
        Me.grp_di_int_factor_2.Name = "grp_di_int_factor_2"
        Me.grp_di_int_factor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_2.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_2.TabIndex = 30
        Me.grp_di_int_factor_2.Text = "DI2 Rising"
        '
        'grp_di_int_factor_3
        '
        Me.grp_di_int_factor_3.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_3.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_3.Location = New System.Drawing.Point(56, 104)
        Me.grp_di_int_factor_3.Name = "grp_di_int_factor_3"
        Me.grp_di_int_factor_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_3.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_3.TabIndex = 29
        Me.grp_di_int_factor_3.Text = "DI3 Rising"
        '
        'grp_di_int_factor_4
        '
        Me.grp_di_int_factor_4.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_4.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_4.Location = New System.Drawing.Point(56, 128)
        Me.grp_di_int_factor_4.Name = "grp_di_int_factor_4"
        Me.grp_di_int_factor_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_4.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_4.TabIndex = 28
        Me.grp_di_int_factor_4.Text = "DI4 Rising"
        '
        'grp_di_int_factor_5
        '
        Me.grp_di_int_factor_5.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_5.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_5.Location = New System.Drawing.Point(56, 152)
        Me.grp_di_int_factor_5.Name = "grp_di_int_factor_5"
        Me.grp_di_int_factor_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_5.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_5.TabIndex = 27
        Me.grp_di_int_factor_5.Text = "DI5 Rising"
        '
        'grp_di_int_factor_6
        '
        Me.grp_di_int_factor_6.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_6.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_6.Location = New System.Drawing.Point(56, 176)
        Me.grp_di_int_factor_6.Name = "grp_di_int_factor_6"
        Me.grp_di_int_factor_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_6.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_6.TabIndex = 26
        Me.grp_di_int_factor_6.Text = "DI6 Rising"
        '
        'grp_di_int_factor_7
        '
        Me.grp_di_int_factor_7.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_7.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_7.Location = New System.Drawing.Point(56, 200)
        Me.grp_di_int_factor_7.Name = "grp_di_int_factor_7"
        Me.grp_di_int_factor_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_7.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_7.TabIndex = 25
        Me.grp_di_int_factor_7.Text = "DI7 Rising"
        '
        'grp_di_int_factor_8
        '
        Me.grp_di_int_factor_8.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_8.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_8.Location = New System.Drawing.Point(56, 224)
        Me.grp_di_int_factor_8.Name = "grp_di_int_factor_8"
        Me.grp_di_int_factor_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_8.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_8.TabIndex = 24
        Me.grp_di_int_factor_8.Text = "DI0 Falling"
        '
        'grp_di_int_factor_9
        '
        Me.grp_di_int_factor_9.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_9.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_9.Location = New System.Drawing.Point(56, 248)
        Me.grp_di_int_factor_9.Name = "grp_di_int_factor_9"
        Me.grp_di_int_factor_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_9.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_9.TabIndex = 23
        Me.grp_di_int_factor_9.Text = "DI1 Falling"
        '
        'grp_di_int_factor_10
        '
        Me.grp_di_int_factor_10.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_10.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_10.Location = New System.Drawing.Point(56, 272)
        Me.grp_di_int_factor_10.Name = "grp_di_int_factor_10"
        Me.grp_di_int_factor_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_10.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_10.TabIndex = 22
        Me.grp_di_int_factor_10.Text = "DI2 Falling"
        '
        'grp_di_int_factor_11
        '
        Me.grp_di_int_factor_11.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_11.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_11.Location = New System.Drawing.Point(56, 296)
        Me.grp_di_int_factor_11.Name = "grp_di_int_factor_11"
        Me.grp_di_int_factor_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_11.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_11.TabIndex = 21
        Me.grp_di_int_factor_11.Text = "DI3 Falling"
        '
        'grp_di_int_factor_12
        '
        Me.grp_di_int_factor_12.BackColor = System.Drawing.SystemColors.Control
        Me.grp_di_int_factor_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_di_int_factor_12.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_di_int_factor_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_di_int_factor_12.Location = New System.Drawing.Point(56, 320)
        Me.grp_di_int_factor_12.Name = "grp_di_int_factor_12"
        Me.grp_di_int_factor_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_di_int_factor_12.Size = New System.Drawing.Size(139, 24)
        Me.grp_di_int_factor_12.TabIndex = 20
        Me.grp_di_int_factor_12.Text = "DI4 Falling"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(29, 24)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Bit 0"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(29, 15)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Bit 1"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(29, 15)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Bit 2"
        '
        '_Label3_3
        '
        Me._Label3_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_3.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_3.Location = New System.Drawing.Point(16, 108)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(29, 15)
        Me._Label3_3.TabIndex = 42
        Me._Label3_3.Text = "Bit 3"
        '
        '_Label3_4
        '
        Me._Label3_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_4.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_4.Location = New System.Drawing.Point(16, 132)
        Me._Label3_4.Name = "_Label3_4"
        Me._Label3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_4.Size = New System.Drawing.Size(29, 15)
        Me._Label3_4.TabIndex = 41
        Me._Label3_4.Text = "Bit 4"
        '
        '_Label3_5
        '
        Me._Label3_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_5.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_5.Location = New System.Drawing.Point(16, 156)
        Me._Label3_5.Name = "_Label3_5"
        Me._Label3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_5.Size = New System.Drawing.Size(29, 15)
        Me._Label3_5.TabIndex = 40
        Me._Label3_5.Text = "Bit 5"
        '
        '_Label3_6
        '
        Me._Label3_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_6.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_6.Location = New System.Drawing.Point(16, 180)
        Me._Label3_6.Name = "_Label3_6"
        Me._Label3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_6.Size = New System.Drawing.Size(29, 15)
        Me._Label3_6.TabIndex = 39
        Me._Label3_6.Text = "Bit 6"
        '
        '_Label3_7
        '
        Me._Label3_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_7.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_7.Location = New System.Drawing.Point(16, 204)
        Me._Label3_7.Name = "_Label3_7"
        Me._Label3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_7.Size = New System.Drawing.Size(37, 15)
        Me._Label3_7.TabIndex = 38
        Me._Label3_7.Text = "Bit 7"
        '
        '_Label3_8
        '
        Me._Label3_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_8.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_8.Location = New System.Drawing.Point(16, 228)
        Me._Label3_8.Name = "_Label3_8"
        Me._Label3_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_8.Size = New System.Drawing.Size(37, 15)
        Me._Label3_8.TabIndex = 37
        Me._Label3_8.Text = "Bit 8"
        '
        '_Label3_9
        '
        Me._Label3_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_9.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_9.Location = New System.Drawing.Point(16, 252)
        Me._Label3_9.Name = "_Label3_9"
        Me._Label3_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_9.Size = New System.Drawing.Size(37, 15)
        Me._Label3_9.TabIndex = 36
        Me._Label3_9.Text = "Bit 9"
        '
        '_Label3_10
        '
        Me._Label3_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_10.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_10.Location = New System.Drawing.Point(16, 276)
        Me._Label3_10.Name = "_Label3_10"
        Me._Label3_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_10.Size = New System.Drawing.Size(37, 15)
        Me._Label3_10.TabIndex = 35
        Me._Label3_10.Text = "Bit 10"
        '
        '_Label3_11
        '
        Me._Label3_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_11.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_11.Location = New System.Drawing.Point(16, 300)
        Me._Label3_11.Name = "_Label3_11"
        Me._Label3_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_11.Size = New System.Drawing.Size(37, 15)
        Me._Label3_11.TabIndex = 34
        Me._Label3_11.Text = "Bit 11"
        '
        '_Label3_12
        '
        Me._Label3_12.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_12.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_12.Location = New System.Drawing.Point(16, 324)
        Me._Label3_12.Name = "_Label3_12"
        Me._Label3_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_12.Size = New System.Drawing.Size(37, 15)
        Me._Label3_12.TabIndex = 33
        Me._Label3_12.Text = "Bit 12"
        '
        'grp_chk_int_factor
        '
        Me.grp_chk_int_factor.BackColor = System.Drawing.SystemColors.Control
        Me.grp_chk_int_factor.Controls.Add(Me.grp_chk_int_factor_0)
        Me.grp_chk_int_factor.Controls.Add(Me._Label3_0)
        Me.grp_chk_int_factor.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_chk_int_factor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grp_chk_int_factor.Location = New System.Drawing.Point(272, 8)
        Me.grp_chk_int_factor.Name = "grp_chk_int_factor"
        Me.grp_chk_int_factor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_chk_int_factor.Size = New System.Drawing.Size(264, 456)
        Me.grp_chk_int_factor.TabIndex = 23
        Me.grp_chk_int_factor.TabStop = False
        Me.grp_chk_int_factor.Text = "Motion INT Factor"
        '
        'grp_chk_int_factor_0
        '
        Me.grp_chk_int_factor_0.BackColor = System.Drawing.SystemColors.Control
        Me.grp_chk_int_factor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.grp_chk_int_factor_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.grp_chk_int_factor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp_chk_int_factor_0.Location = New System.Drawing.Point(56, 32)
        Me.grp_chk_int_factor_0.Name = "grp_chk_int_factor_0"
        Me.grp_chk_int_factor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grp_chk_int_factor_0.Size = New System.Drawing.Size(139, 24)
        Me.grp_chk_int_factor_0.TabIndex = 32
        Me.grp_chk_int_factor_0.Text = "Motion Stop"
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_0.Location = New System.Drawing.Point(16, 37)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(29, 24)
        Me._Label3_0.TabIndex = 45
        Me._Label3_0.Text = "Bit 0"
        '
        'Next_Card
        '
        Me.Next_Card.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Card.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Card.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Next_Card.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Card.Location = New System.Drawing.Point(624, 408)
        Me.Next_Card.Name = "Next_Card"
        Me.Next_Card.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Card.Size = New System.Drawing.Size(120, 48)
        Me.Next_Card.TabIndex = 80
        Me.Next_Card.Text = "Next Card"
        '
        'Next_Axis
        '
        Me.Next_Axis.BackColor = System.Drawing.SystemColors.Control
        Me.Next_Axis.Cursor = System.Windows.Forms.Cursors.Default
        Me.Next_Axis.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Next_Axis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Next_Axis.Location = New System.Drawing.Point(624, 472)
        Me.Next_Axis.Name = "Next_Axis"
        Me.Next_Axis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Next_Axis.Size = New System.Drawing.Size(120, 48)
        Me.Next_Axis.TabIndex = 79
        Me.Next_Axis.Text = "Next Axis"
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
        Me.Frame9.Controls.Add(Me._Label3_1)
        Me.Frame9.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame9.Location = New System.Drawing.Point(624, 64)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(120, 328)
        Me.Frame9.TabIndex = 107
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "I/O Status"
        '
        'DBoolean4
        '
        Me.DBoolean4.ContainingControl = Me
        Me.DBoolean4.Enabled = True
        Me.DBoolean4.Location = New System.Drawing.Point(8, 24)
        Me.DBoolean4.Name = "DBoolean4"
        Me.DBoolean4.OcxState = CType(resources.GetObject("DBoolean4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean4.Size = New System.Drawing.Size(25, 288)
        Me.DBoolean4.TabIndex = 97
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(45, 72)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(47, 20)
        Me._Label1_0.TabIndex = 54
        Me._Label1_0.Text = "EL+"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(45, 32)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(47, 20)
        Me._Label1_1.TabIndex = 53
        Me._Label1_1.Text = "EL-"
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(45, 116)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(47, 20)
        Me._Label1_2.TabIndex = 52
        Me._Label1_2.Text = "ORG"
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(45, 160)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(47, 19)
        Me._Label1_3.TabIndex = 51
        Me._Label1_3.Text = "STP"
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(45, 200)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(47, 20)
        Me._Label1_4.TabIndex = 50
        Me._Label1_4.Text = "STA"
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(45, 288)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(47, 19)
        Me._Label1_5.TabIndex = 49
        Me._Label1_5.Text = "SD+"
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_6.Location = New System.Drawing.Point(45, 248)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(47, 20)
        Me._Label1_6.TabIndex = 48
        Me._Label1_6.Text = "SD-"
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
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Config44
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(754, 626)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Next_Card)
        Me.Controls.Add(Me.Next_Axis)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Configurate_Card_Label)
        Me.Controls.Add(Me.Configurate_Axis_Label)
        Me.Controls.Add(Me.Save_Config)
        Me.Controls.Add(Me.Close_Renamed)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(260, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Config44"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configuration"
        Me.Frame5.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.IO_Config_1.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.INT_Config.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.grp_chk_int_factor.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        CType(Me.DBoolean4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
