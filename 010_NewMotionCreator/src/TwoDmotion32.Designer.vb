Partial Friend Class TwoDMotion32
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TwoDMotion32))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.C_J3 = New System.Windows.Forms.Button
        Me.C_J2 = New System.Windows.Forms.Button
        Me.C_J4 = New System.Windows.Forms.Button
        Me.C_J1 = New System.Windows.Forms.Button
        Me.Frame8 = New System.Windows.Forms.GroupBox
        Me.T_Step = New System.Windows.Forms.TextBox
        Me.O_Mode1 = New System.Windows.Forms.RadioButton
        Me.O_Mode0 = New System.Windows.Forms.RadioButton
        Me.O_Mode2 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Frame12 = New System.Windows.Forms.GroupBox
        Me.O_HY = New System.Windows.Forms.RadioButton
        Me.O_HX = New System.Windows.Forms.RadioButton
        Me.Command4 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Frame10 = New System.Windows.Forms.GroupBox
        Me.Lock2 = New System.Windows.Forms.CheckBox
        Me.SYO = New System.Windows.Forms.HScrollBar
        Me.SXO = New System.Windows.Forms.HScrollBar
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Frame9 = New System.Windows.Forms.GroupBox
        Me.Lock1 = New System.Windows.Forms.CheckBox
        Me.SY = New System.Windows.Forms.HScrollBar
        Me.SX = New System.Windows.Forms.HScrollBar
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.T_ArcDegree = New System.Windows.Forms.TextBox
        Me.T_CmdY = New System.Windows.Forms.TextBox
        Me.T_CmdX = New System.Windows.Forms.TextBox
        Me.DBoolean1 = New AxADUILib.AxDBoolean
        Me.DBoolean2 = New AxADUILib.AxDBoolean
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.HScroll1 = New System.Windows.Forms.HScrollBar
        Me.T_CardNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.C_YF = New System.Windows.Forms.Button
        Me.C_YB = New System.Windows.Forms.Button
        Me.C_XB = New System.Windows.Forms.Button
        Me.C_XF = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.C_Clear = New System.Windows.Forms.Button
        Me.T_CurX = New System.Windows.Forms.TextBox
        Me.T_CurY = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Close_Renamed = New System.Windows.Forms.Button
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.T_DivDegree = New System.Windows.Forms.TextBox
        Me.T_DivAxis = New System.Windows.Forms.TextBox
        Me.CK_Optimize = New System.Windows.Forms.CheckBox
        Me.T_SVel = New System.Windows.Forms.TextBox
        Me.T_MVel = New System.Windows.Forms.TextBox
        Me.T_Tacc = New System.Windows.Forms.TextBox
        Me.Line1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.T_JogMax = New System.Windows.Forms.TextBox
        Me.T_JogSVel = New System.Windows.Forms.TextBox
        Me.T_JogMVel = New System.Windows.Forms.TextBox
        Me.T_JogTacc = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Frame11 = New System.Windows.Forms.GroupBox
        Me.B_CJog = New System.Windows.Forms.RadioButton
        Me.B_IJog = New System.Windows.Forms.RadioButton
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Scope = New AxDBGRAPHLib.AxDXYGraph
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.T_Room = New System.Windows.Forms.TextBox
        Me.Jog_Axis_Lable = New System.Windows.Forms.Label
        Me.Frame8.SuspendLayout()
        Me.Frame12.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame7.SuspendLayout()
        CType(Me.DBoolean1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBoolean2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.Scope, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C_J3
        '
        Me.C_J3.BackColor = System.Drawing.SystemColors.Control
        Me.C_J3.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_J3.Enabled = False
        Me.C_J3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_J3.Location = New System.Drawing.Point(32, 0)
        Me.C_J3.Name = "C_J3"
        Me.C_J3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_J3.Size = New System.Drawing.Size(17, 20)
        Me.C_J3.TabIndex = 83
        Me.C_J3.Text = "3"
        Me.C_J3.Visible = False
        '
        'C_J2
        '
        Me.C_J2.BackColor = System.Drawing.SystemColors.Control
        Me.C_J2.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_J2.Enabled = False
        Me.C_J2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_J2.Location = New System.Drawing.Point(16, 0)
        Me.C_J2.Name = "C_J2"
        Me.C_J2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_J2.Size = New System.Drawing.Size(17, 20)
        Me.C_J2.TabIndex = 82
        Me.C_J2.Text = "2"
        Me.C_J2.Visible = False
        '
        'C_J4
        '
        Me.C_J4.BackColor = System.Drawing.SystemColors.Control
        Me.C_J4.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_J4.Enabled = False
        Me.C_J4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_J4.Location = New System.Drawing.Point(48, 0)
        Me.C_J4.Name = "C_J4"
        Me.C_J4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_J4.Size = New System.Drawing.Size(17, 20)
        Me.C_J4.TabIndex = 81
        Me.C_J4.Text = "4"
        Me.C_J4.Visible = False
        '
        'C_J1
        '
        Me.C_J1.BackColor = System.Drawing.SystemColors.Control
        Me.C_J1.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_J1.Enabled = False
        Me.C_J1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_J1.Location = New System.Drawing.Point(0, 0)
        Me.C_J1.Name = "C_J1"
        Me.C_J1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_J1.Size = New System.Drawing.Size(17, 20)
        Me.C_J1.TabIndex = 80
        Me.C_J1.Text = "1"
        Me.C_J1.Visible = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.T_Step)
        Me.Frame8.Controls.Add(Me.O_Mode1)
        Me.Frame8.Controls.Add(Me.O_Mode0)
        Me.Frame8.Controls.Add(Me.O_Mode2)
        Me.Frame8.Controls.Add(Me.Label5)
        Me.Frame8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame8.Location = New System.Drawing.Point(480, 148)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(89, 149)
        Me.Frame8.TabIndex = 70
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Mode"
        '
        'T_Step
        '
        Me.T_Step.AcceptsReturn = True
        Me.T_Step.AutoSize = False
        Me.T_Step.BackColor = System.Drawing.SystemColors.Window
        Me.T_Step.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Step.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Step.Location = New System.Drawing.Point(40, 111)
        Me.T_Step.MaxLength = 0
        Me.T_Step.Name = "T_Step"
        Me.T_Step.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Step.Size = New System.Drawing.Size(41, 22)
        Me.T_Step.TabIndex = 17
        Me.T_Step.Text = "5"
        Me.T_Step.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'O_Mode1
        '
        Me.O_Mode1.BackColor = System.Drawing.SystemColors.Control
        Me.O_Mode1.Cursor = System.Windows.Forms.Cursors.Default
        Me.O_Mode1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.O_Mode1.Location = New System.Drawing.Point(8, 46)
        Me.O_Mode1.Name = "O_Mode1"
        Me.O_Mode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.O_Mode1.Size = New System.Drawing.Size(65, 20)
        Me.O_Mode1.TabIndex = 15
        Me.O_Mode1.TabStop = True
        Me.O_Mode1.Text = "Circular"
        '
        'O_Mode0
        '
        Me.O_Mode0.BackColor = System.Drawing.SystemColors.Control
        Me.O_Mode0.Cursor = System.Windows.Forms.Cursors.Default
        Me.O_Mode0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.O_Mode0.Location = New System.Drawing.Point(8, 18)
        Me.O_Mode0.Name = "O_Mode0"
        Me.O_Mode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.O_Mode0.Size = New System.Drawing.Size(57, 20)
        Me.O_Mode0.TabIndex = 14
        Me.O_Mode0.TabStop = True
        Me.O_Mode0.Text = "Linear"
        '
        'O_Mode2
        '
        Me.O_Mode2.BackColor = System.Drawing.SystemColors.Control
        Me.O_Mode2.Checked = True
        Me.O_Mode2.Cursor = System.Windows.Forms.Cursors.Default
        Me.O_Mode2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.O_Mode2.Location = New System.Drawing.Point(8, 74)
        Me.O_Mode2.Name = "O_Mode2"
        Me.O_Mode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.O_Mode2.Size = New System.Drawing.Size(57, 19)
        Me.O_Mode2.TabIndex = 16
        Me.O_Mode2.TabStop = True
        Me.O_Mode2.Text = "Jog"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(33, 38)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Step Size"
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.O_HY)
        Me.Frame12.Controls.Add(Me.O_HX)
        Me.Frame12.Controls.Add(Me.Command4)
        Me.Frame12.Controls.Add(Me.Command1)
        Me.Frame12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame12.Location = New System.Drawing.Point(488, 471)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(81, 102)
        Me.Frame12.TabIndex = 69
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Home"
        '
        'O_HY
        '
        Me.O_HY.BackColor = System.Drawing.SystemColors.Control
        Me.O_HY.Cursor = System.Windows.Forms.Cursors.Default
        Me.O_HY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.O_HY.Location = New System.Drawing.Point(40, 18)
        Me.O_HY.Name = "O_HY"
        Me.O_HY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.O_HY.Size = New System.Drawing.Size(33, 20)
        Me.O_HY.TabIndex = 37
        Me.O_HY.TabStop = True
        Me.O_HY.Text = "Y"
        '
        'O_HX
        '
        Me.O_HX.BackColor = System.Drawing.SystemColors.Control
        Me.O_HX.Checked = True
        Me.O_HX.Cursor = System.Windows.Forms.Cursors.Default
        Me.O_HX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.O_HX.Location = New System.Drawing.Point(8, 18)
        Me.O_HX.Name = "O_HX"
        Me.O_HX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.O_HX.Size = New System.Drawing.Size(33, 20)
        Me.O_HX.TabIndex = 36
        Me.O_HX.TabStop = True
        Me.O_HX.Text = "X"
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(6, 74)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(68, 19)
        Me.Command4.TabIndex = 39
        Me.Command4.Text = "Backward"
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(7, 46)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(67, 20)
        Me.Command1.TabIndex = 38
        Me.Command1.Text = "Forward"
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.Lock2)
        Me.Frame10.Controls.Add(Me.SYO)
        Me.Frame10.Controls.Add(Me.SXO)
        Me.Frame10.Controls.Add(Me.Label10)
        Me.Frame10.Controls.Add(Me.Label6)
        Me.Frame10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame10.Location = New System.Drawing.Point(176, 471)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(169, 102)
        Me.Frame10.TabIndex = 65
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Origin Position"
        '
        'Lock2
        '
        Me.Lock2.BackColor = System.Drawing.SystemColors.Control
        Me.Lock2.Checked = True
        Me.Lock2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Lock2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lock2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lock2.Location = New System.Drawing.Point(112, 74)
        Me.Lock2.Name = "Lock2"
        Me.Lock2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lock2.Size = New System.Drawing.Size(49, 19)
        Me.Lock2.TabIndex = 32
        Me.Lock2.Text = "Lock"
        '
        'SYO
        '
        Me.SYO.Cursor = System.Windows.Forms.Cursors.Default
        Me.SYO.Location = New System.Drawing.Point(80, 46)
        Me.SYO.Maximum = 109
        Me.SYO.Name = "SYO"
        Me.SYO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SYO.Size = New System.Drawing.Size(81, 20)
        Me.SYO.TabIndex = 30
        Me.SYO.TabStop = True
        Me.SYO.Value = 50
        '
        'SXO
        '
        Me.SXO.Cursor = System.Windows.Forms.Cursors.Default
        Me.SXO.Location = New System.Drawing.Point(80, 18)
        Me.SXO.Maximum = 109
        Me.SXO.Name = "SXO"
        Me.SXO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SXO.Size = New System.Drawing.Size(81, 20)
        Me.SXO.TabIndex = 29
        Me.SXO.TabStop = True
        Me.SXO.Value = 50
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(73, 19)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "Y Org. Shift"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(73, 20)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "X Org. Shift"
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.Lock1)
        Me.Frame9.Controls.Add(Me.SY)
        Me.Frame9.Controls.Add(Me.SX)
        Me.Frame9.Controls.Add(Me.Label12)
        Me.Frame9.Controls.Add(Me.Label2)
        Me.Frame9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame9.Location = New System.Drawing.Point(8, 471)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(161, 102)
        Me.Frame9.TabIndex = 62
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Graph Range"
        '
        'Lock1
        '
        Me.Lock1.BackColor = System.Drawing.SystemColors.Control
        Me.Lock1.Checked = True
        Me.Lock1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Lock1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lock1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lock1.Location = New System.Drawing.Point(104, 74)
        Me.Lock1.Name = "Lock1"
        Me.Lock1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lock1.Size = New System.Drawing.Size(49, 19)
        Me.Lock1.TabIndex = 31
        Me.Lock1.Text = "Lock"
        '
        'SY
        '
        Me.SY.Cursor = System.Windows.Forms.Cursors.Default
        Me.SY.LargeChange = 100
        Me.SY.Location = New System.Drawing.Point(64, 46)
        Me.SY.Maximum = 32866
        Me.SY.Minimum = 2
        Me.SY.Name = "SY"
        Me.SY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SY.Size = New System.Drawing.Size(89, 20)
        Me.SY.SmallChange = 10
        Me.SY.TabIndex = 28
        Me.SY.TabStop = True
        Me.SY.Value = 10
        '
        'SX
        '
        Me.SX.Cursor = System.Windows.Forms.Cursors.Default
        Me.SX.LargeChange = 100
        Me.SX.Location = New System.Drawing.Point(64, 18)
        Me.SX.Maximum = 32866
        Me.SX.Minimum = 2
        Me.SX.Name = "SX"
        Me.SX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SX.Size = New System.Drawing.Size(89, 20)
        Me.SX.SmallChange = 10
        Me.SX.TabIndex = 27
        Me.SX.TabStop = True
        Me.SX.Value = 10
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(49, 20)
        Me.Label12.TabIndex = 64
        Me.Label12.Text = "YRange"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 20)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "XRange"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.T_ArcDegree)
        Me.Frame7.Controls.Add(Me.T_CmdY)
        Me.Frame7.Controls.Add(Me.T_CmdX)
        Me.Frame7.Controls.Add(Me.DBoolean1)
        Me.Frame7.Controls.Add(Me.DBoolean2)
        Me.Frame7.Controls.Add(Me.Label20)
        Me.Frame7.Controls.Add(Me.Label21)
        Me.Frame7.Controls.Add(Me.Label19)
        Me.Frame7.Controls.Add(Me.Label18)
        Me.Frame7.Controls.Add(Me.Label17)
        Me.Frame7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame7.Location = New System.Drawing.Point(352, 314)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(217, 139)
        Me.Frame7.TabIndex = 59
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Interpolation Command"
        '
        'T_ArcDegree
        '
        Me.T_ArcDegree.AcceptsReturn = True
        Me.T_ArcDegree.AutoSize = False
        Me.T_ArcDegree.BackColor = System.Drawing.SystemColors.Window
        Me.T_ArcDegree.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_ArcDegree.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_ArcDegree.Location = New System.Drawing.Point(56, 102)
        Me.T_ArcDegree.MaxLength = 0
        Me.T_ArcDegree.Name = "T_ArcDegree"
        Me.T_ArcDegree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_ArcDegree.Size = New System.Drawing.Size(41, 21)
        Me.T_ArcDegree.TabIndex = 20
        Me.T_ArcDegree.Text = "180"
        Me.T_ArcDegree.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_CmdY
        '
        Me.T_CmdY.AcceptsReturn = True
        Me.T_CmdY.AutoSize = False
        Me.T_CmdY.BackColor = System.Drawing.SystemColors.Window
        Me.T_CmdY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_CmdY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_CmdY.Location = New System.Drawing.Point(32, 65)
        Me.T_CmdY.MaxLength = 0
        Me.T_CmdY.Name = "T_CmdY"
        Me.T_CmdY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_CmdY.Size = New System.Drawing.Size(65, 22)
        Me.T_CmdY.TabIndex = 19
        Me.T_CmdY.Text = "1000"
        Me.T_CmdY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_CmdX
        '
        Me.T_CmdX.AcceptsReturn = True
        Me.T_CmdX.AutoSize = False
        Me.T_CmdX.BackColor = System.Drawing.SystemColors.Window
        Me.T_CmdX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_CmdX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_CmdX.Location = New System.Drawing.Point(32, 28)
        Me.T_CmdX.MaxLength = 0
        Me.T_CmdX.Name = "T_CmdX"
        Me.T_CmdX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_CmdX.Size = New System.Drawing.Size(65, 22)
        Me.T_CmdX.TabIndex = 18
        Me.T_CmdX.Text = "1000"
        Me.T_CmdX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DBoolean1
        '
        Me.DBoolean1.ContainingControl = Me
        Me.DBoolean1.Enabled = True
        Me.DBoolean1.Location = New System.Drawing.Point(112, 28)
        Me.DBoolean1.Name = "DBoolean1"
        Me.DBoolean1.OcxState = CType(resources.GetObject("DBoolean1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean1.Size = New System.Drawing.Size(49, 38)
        Me.DBoolean1.TabIndex = 85
        '
        'DBoolean2
        '
        Me.DBoolean2.ContainingControl = Me
        Me.DBoolean2.Enabled = True
        Me.DBoolean2.Location = New System.Drawing.Point(112, 83)
        Me.DBoolean2.Name = "DBoolean2"
        Me.DBoolean2.OcxState = CType(resources.GetObject("DBoolean2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DBoolean2.Size = New System.Drawing.Size(49, 47)
        Me.DBoolean2.TabIndex = 86
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(168, 37)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(33, 29)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "Run"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(168, 92)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(41, 29)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "Stop"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 102)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(41, 19)
        Me.Label19.TabIndex = 68
        Me.Label19.Text = "Degree"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(16, 65)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(17, 19)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Y"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(16, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(17, 19)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "X"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.HScroll1)
        Me.Frame2.Controls.Add(Me.T_CardNo)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame2.Location = New System.Drawing.Point(352, 66)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(105, 75)
        Me.Frame2.TabIndex = 51
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Current Axis"
        '
        'HScroll1
        '
        Me.HScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HScroll1.LargeChange = 1
        Me.HScroll1.Location = New System.Drawing.Point(74, 50)
        Me.HScroll1.Maximum = 11
        Me.HScroll1.Name = "HScroll1"
        Me.HScroll1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScroll1.Size = New System.Drawing.Size(24, 17)
        Me.HScroll1.TabIndex = 7
        Me.HScroll1.TabStop = True
        '
        'T_CardNo
        '
        Me.T_CardNo.AcceptsReturn = True
        Me.T_CardNo.AutoSize = False
        Me.T_CardNo.BackColor = System.Drawing.SystemColors.Window
        Me.T_CardNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_CardNo.Enabled = False
        Me.T_CardNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_CardNo.Location = New System.Drawing.Point(56, 28)
        Me.T_CardNo.MaxLength = 0
        Me.T_CardNo.Name = "T_CardNo"
        Me.T_CardNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_CardNo.Size = New System.Drawing.Size(41, 22)
        Me.T_CardNo.TabIndex = 6
        Me.T_CardNo.Text = "0"
        Me.T_CardNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 19)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Card No"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.C_YF)
        Me.Frame3.Controls.Add(Me.C_YB)
        Me.Frame3.Controls.Add(Me.C_XB)
        Me.Frame3.Controls.Add(Me.C_XF)
        Me.Frame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame3.Location = New System.Drawing.Point(352, 148)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(113, 149)
        Me.Frame3.TabIndex = 50
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Jog Command"
        '
        'C_YF
        '
        Me.C_YF.BackColor = System.Drawing.SystemColors.Control
        Me.C_YF.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_YF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_YF.Location = New System.Drawing.Point(40, 28)
        Me.C_YF.Name = "C_YF"
        Me.C_YF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_YF.Size = New System.Drawing.Size(33, 38)
        Me.C_YF.TabIndex = 10
        Me.C_YF.Text = "Y+"
        '
        'C_YB
        '
        Me.C_YB.BackColor = System.Drawing.SystemColors.Control
        Me.C_YB.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_YB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_YB.Location = New System.Drawing.Point(40, 102)
        Me.C_YB.Name = "C_YB"
        Me.C_YB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_YB.Size = New System.Drawing.Size(33, 38)
        Me.C_YB.TabIndex = 13
        Me.C_YB.Text = "Y-"
        '
        'C_XB
        '
        Me.C_XB.BackColor = System.Drawing.SystemColors.Control
        Me.C_XB.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_XB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_XB.Location = New System.Drawing.Point(8, 65)
        Me.C_XB.Name = "C_XB"
        Me.C_XB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_XB.Size = New System.Drawing.Size(33, 38)
        Me.C_XB.TabIndex = 11
        Me.C_XB.Text = "X-"
        '
        'C_XF
        '
        Me.C_XF.BackColor = System.Drawing.SystemColors.Control
        Me.C_XF.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_XF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_XF.Location = New System.Drawing.Point(72, 65)
        Me.C_XF.Name = "C_XF"
        Me.C_XF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_XF.Size = New System.Drawing.Size(33, 38)
        Me.C_XF.TabIndex = 12
        Me.C_XF.Text = "X+"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.C_Clear)
        Me.Frame4.Controls.Add(Me.T_CurX)
        Me.Frame4.Controls.Add(Me.T_CurY)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame4.Location = New System.Drawing.Point(352, 471)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(129, 102)
        Me.Frame4.TabIndex = 47
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Current Position"
        '
        'C_Clear
        '
        Me.C_Clear.BackColor = System.Drawing.SystemColors.Control
        Me.C_Clear.Cursor = System.Windows.Forms.Cursors.Default
        Me.C_Clear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C_Clear.Location = New System.Drawing.Point(48, 73)
        Me.C_Clear.Name = "C_Clear"
        Me.C_Clear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C_Clear.Size = New System.Drawing.Size(73, 25)
        Me.C_Clear.TabIndex = 35
        Me.C_Clear.Text = "Clear Pos."
        '
        'T_CurX
        '
        Me.T_CurX.AcceptsReturn = True
        Me.T_CurX.AutoSize = False
        Me.T_CurX.BackColor = System.Drawing.SystemColors.Window
        Me.T_CurX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_CurX.Enabled = False
        Me.T_CurX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_CurX.Location = New System.Drawing.Point(40, 20)
        Me.T_CurX.MaxLength = 0
        Me.T_CurX.Name = "T_CurX"
        Me.T_CurX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_CurX.Size = New System.Drawing.Size(81, 22)
        Me.T_CurX.TabIndex = 33
        Me.T_CurX.Text = "0"
        Me.T_CurX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_CurY
        '
        Me.T_CurY.AcceptsReturn = True
        Me.T_CurY.AutoSize = False
        Me.T_CurY.BackColor = System.Drawing.SystemColors.Window
        Me.T_CurY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_CurY.Enabled = False
        Me.T_CurY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_CurY.Location = New System.Drawing.Point(40, 46)
        Me.T_CurY.MaxLength = 0
        Me.T_CurY.Name = "T_CurY"
        Me.T_CurY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_CurY.Size = New System.Drawing.Size(81, 22)
        Me.T_CurY.TabIndex = 34
        Me.T_CurY.Text = "0"
        Me.T_CurY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(25, 19)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "X :"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(25, 20)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Y :"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Option2)
        Me.Frame5.Controls.Add(Me.Option1)
        Me.Frame5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame5.Location = New System.Drawing.Point(464, 66)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(105, 75)
        Me.Frame5.TabIndex = 46
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "X-Y Pair Select"
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Checked = True
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(16, 46)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(81, 20)
        Me.Option2.TabIndex = 9
        Me.Option2.TabStop = True
        Me.Option2.Text = "Z-U (2,3)"
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(16, 18)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(81, 20)
        Me.Option1.TabIndex = 8
        Me.Option1.TabStop = True
        Me.Option1.Text = "X-Y (0,1)"
        '
        'Close_Renamed
        '
        Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Close_Renamed.Location = New System.Drawing.Point(480, 9)
        Me.Close_Renamed.Name = "Close_Renamed"
        Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Close_Renamed.Size = New System.Drawing.Size(97, 38)
        Me.Close_Renamed.TabIndex = 45
        Me.Close_Renamed.Text = "Close"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(8, 55)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(329, 398)
        Me.SSTab1.TabIndex = 43
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame6)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame11)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(321, 372)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Setting"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.T_DivDegree)
        Me.Frame1.Controls.Add(Me.T_DivAxis)
        Me.Frame1.Controls.Add(Me.CK_Optimize)
        Me.Frame1.Controls.Add(Me.T_SVel)
        Me.Frame1.Controls.Add(Me.T_MVel)
        Me.Frame1.Controls.Add(Me.T_Tacc)
        Me.Frame1.Controls.Add(Me.Line1)
        Me.Frame1.Controls.Add(Me.Label16)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.Label14)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(16, 194)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(297, 176)
        Me.Frame1.TabIndex = 53
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Interpolation Parameters"
        '
        'T_DivDegree
        '
        Me.T_DivDegree.AcceptsReturn = True
        Me.T_DivDegree.AutoSize = False
        Me.T_DivDegree.BackColor = System.Drawing.SystemColors.Window
        Me.T_DivDegree.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_DivDegree.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_DivDegree.Location = New System.Drawing.Point(128, 120)
        Me.T_DivDegree.MaxLength = 0
        Me.T_DivDegree.Name = "T_DivDegree"
        Me.T_DivDegree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_DivDegree.Size = New System.Drawing.Size(73, 22)
        Me.T_DivDegree.TabIndex = 24
        Me.T_DivDegree.Text = "5"
        Me.T_DivDegree.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_DivAxis
        '
        Me.T_DivAxis.AcceptsReturn = True
        Me.T_DivAxis.AutoSize = False
        Me.T_DivAxis.BackColor = System.Drawing.SystemColors.Window
        Me.T_DivAxis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_DivAxis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_DivAxis.Location = New System.Drawing.Point(128, 148)
        Me.T_DivAxis.MaxLength = 0
        Me.T_DivAxis.Name = "T_DivAxis"
        Me.T_DivAxis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_DivAxis.Size = New System.Drawing.Size(73, 22)
        Me.T_DivAxis.TabIndex = 25
        Me.T_DivAxis.Text = "2"
        Me.T_DivAxis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CK_Optimize
        '
        Me.CK_Optimize.BackColor = System.Drawing.SystemColors.Control
        Me.CK_Optimize.Checked = True
        Me.CK_Optimize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_Optimize.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_Optimize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_Optimize.Location = New System.Drawing.Point(216, 148)
        Me.CK_Optimize.Name = "CK_Optimize"
        Me.CK_Optimize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_Optimize.Size = New System.Drawing.Size(73, 19)
        Me.CK_Optimize.TabIndex = 26
        Me.CK_Optimize.Text = "Optimize"
        '
        'T_SVel
        '
        Me.T_SVel.AcceptsReturn = True
        Me.T_SVel.AutoSize = False
        Me.T_SVel.BackColor = System.Drawing.SystemColors.Window
        Me.T_SVel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_SVel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_SVel.Location = New System.Drawing.Point(128, 28)
        Me.T_SVel.MaxLength = 0
        Me.T_SVel.Name = "T_SVel"
        Me.T_SVel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_SVel.Size = New System.Drawing.Size(73, 22)
        Me.T_SVel.TabIndex = 21
        Me.T_SVel.Text = "0"
        Me.T_SVel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_MVel
        '
        Me.T_MVel.AcceptsReturn = True
        Me.T_MVel.AutoSize = False
        Me.T_MVel.BackColor = System.Drawing.SystemColors.Window
        Me.T_MVel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_MVel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_MVel.Location = New System.Drawing.Point(128, 55)
        Me.T_MVel.MaxLength = 0
        Me.T_MVel.Name = "T_MVel"
        Me.T_MVel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_MVel.Size = New System.Drawing.Size(73, 22)
        Me.T_MVel.TabIndex = 22
        Me.T_MVel.Text = "250"
        Me.T_MVel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_Tacc
        '
        Me.T_Tacc.AcceptsReturn = True
        Me.T_Tacc.AutoSize = False
        Me.T_Tacc.BackColor = System.Drawing.SystemColors.Window
        Me.T_Tacc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Tacc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Tacc.Location = New System.Drawing.Point(128, 83)
        Me.T_Tacc.MaxLength = 0
        Me.T_Tacc.Name = "T_Tacc"
        Me.T_Tacc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Tacc.Size = New System.Drawing.Size(73, 22)
        Me.T_Tacc.TabIndex = 23
        Me.T_Tacc.Text = "0.1"
        Me.T_Tacc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.Desktop
        Me.Line1.Location = New System.Drawing.Point(8, 111)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(280, 1)
        Me.Line1.TabIndex = 27
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(121, 20)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "Arc Division (degree)"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 148)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(105, 19)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "Division Axis"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(16, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(113, 19)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Start Speed (pps)"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 20)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Acc Time (sec)"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(97, 20)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "Max Speed (pps)"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.T_JogMax)
        Me.Frame6.Controls.Add(Me.T_JogSVel)
        Me.Frame6.Controls.Add(Me.T_JogMVel)
        Me.Frame6.Controls.Add(Me.T_JogTacc)
        Me.Frame6.Controls.Add(Me.Label22)
        Me.Frame6.Controls.Add(Me.Label7)
        Me.Frame6.Controls.Add(Me.Label8)
        Me.Frame6.Controls.Add(Me.Label9)
        Me.Frame6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame6.Location = New System.Drawing.Point(136, 46)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(177, 140)
        Me.Frame6.TabIndex = 73
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Jog Setting"
        '
        'T_JogMax
        '
        Me.T_JogMax.AcceptsReturn = True
        Me.T_JogMax.AutoSize = False
        Me.T_JogMax.BackColor = System.Drawing.SystemColors.Window
        Me.T_JogMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_JogMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_JogMax.Location = New System.Drawing.Point(88, 111)
        Me.T_JogMax.MaxLength = 0
        Me.T_JogMax.Name = "T_JogMax"
        Me.T_JogMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_JogMax.Size = New System.Drawing.Size(73, 22)
        Me.T_JogMax.TabIndex = 5
        Me.T_JogMax.Text = "50000"
        Me.T_JogMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_JogSVel
        '
        Me.T_JogSVel.AcceptsReturn = True
        Me.T_JogSVel.AutoSize = False
        Me.T_JogSVel.BackColor = System.Drawing.SystemColors.Window
        Me.T_JogSVel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_JogSVel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_JogSVel.Location = New System.Drawing.Point(88, 28)
        Me.T_JogSVel.MaxLength = 0
        Me.T_JogSVel.Name = "T_JogSVel"
        Me.T_JogSVel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_JogSVel.Size = New System.Drawing.Size(73, 22)
        Me.T_JogSVel.TabIndex = 2
        Me.T_JogSVel.Text = "100"
        Me.T_JogSVel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_JogMVel
        '
        Me.T_JogMVel.AcceptsReturn = True
        Me.T_JogMVel.AutoSize = False
        Me.T_JogMVel.BackColor = System.Drawing.SystemColors.Window
        Me.T_JogMVel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_JogMVel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_JogMVel.Location = New System.Drawing.Point(88, 55)
        Me.T_JogMVel.MaxLength = 0
        Me.T_JogMVel.Name = "T_JogMVel"
        Me.T_JogMVel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_JogMVel.Size = New System.Drawing.Size(73, 22)
        Me.T_JogMVel.TabIndex = 3
        Me.T_JogMVel.Text = "5000"
        Me.T_JogMVel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_JogTacc
        '
        Me.T_JogTacc.AcceptsReturn = True
        Me.T_JogTacc.AutoSize = False
        Me.T_JogTacc.BackColor = System.Drawing.SystemColors.Window
        Me.T_JogTacc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_JogTacc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_JogTacc.Location = New System.Drawing.Point(88, 83)
        Me.T_JogTacc.MaxLength = 0
        Me.T_JogTacc.Name = "T_JogTacc"
        Me.T_JogTacc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_JogTacc.Size = New System.Drawing.Size(73, 22)
        Me.T_JogTacc.TabIndex = 4
        Me.T_JogTacc.Text = "0.1"
        Me.T_JogTacc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(16, 111)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(73, 19)
        Me.Label22.TabIndex = 79
        Me.Label22.Text = "Speed Limit"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(73, 19)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Start Speed"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(65, 20)
        Me.Label8.TabIndex = 75
        Me.Label8.Text = "Max Speed"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 20)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Acc. Time"
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.B_CJog)
        Me.Frame11.Controls.Add(Me.B_IJog)
        Me.Frame11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frame11.Location = New System.Drawing.Point(16, 46)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(113, 140)
        Me.Frame11.TabIndex = 77
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Jog Type"
        '
        'B_CJog
        '
        Me.B_CJog.BackColor = System.Drawing.SystemColors.Control
        Me.B_CJog.Checked = True
        Me.B_CJog.Cursor = System.Windows.Forms.Cursors.Default
        Me.B_CJog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_CJog.Location = New System.Drawing.Point(8, 83)
        Me.B_CJog.Name = "B_CJog"
        Me.B_CJog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_CJog.Size = New System.Drawing.Size(97, 20)
        Me.B_CJog.TabIndex = 1
        Me.B_CJog.TabStop = True
        Me.B_CJog.Text = "Continuous"
        '
        'B_IJog
        '
        Me.B_IJog.BackColor = System.Drawing.SystemColors.Control
        Me.B_IJog.Cursor = System.Windows.Forms.Cursors.Default
        Me.B_IJog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.B_IJog.Location = New System.Drawing.Point(8, 37)
        Me.B_IJog.Name = "B_IJog"
        Me.B_IJog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B_IJog.Size = New System.Drawing.Size(97, 20)
        Me.B_IJog.TabIndex = 0
        Me.B_IJog.TabStop = True
        Me.B_IJog.Text = "Incremental"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.Scope)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command2)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command3)
        Me._SSTab1_TabPage1.Controls.Add(Me.T_Room)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(321, 372)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Motion Graph"
        '
        'Scope
        '
        Me.Scope.ContainingControl = Me
        Me.Scope.Enabled = True
        Me.Scope.Location = New System.Drawing.Point(8, 40)
        Me.Scope.Name = "Scope"
        Me.Scope.OcxState = CType(resources.GetObject("Scope.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Scope.Size = New System.Drawing.Size(304, 304)
        Me.Scope.TabIndex = 43
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(48, 351)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(65, 29)
        Me.Command2.TabIndex = 40
        Me.Command2.Text = "Zoom In"
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(136, 351)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(73, 29)
        Me.Command3.TabIndex = 41
        Me.Command3.Text = "Zoom Out"
        '
        'T_Room
        '
        Me.T_Room.AcceptsReturn = True
        Me.T_Room.AutoSize = False
        Me.T_Room.BackColor = System.Drawing.SystemColors.Window
        Me.T_Room.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Room.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Room.Location = New System.Drawing.Point(216, 351)
        Me.T_Room.MaxLength = 0
        Me.T_Room.Name = "T_Room"
        Me.T_Room.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Room.Size = New System.Drawing.Size(49, 29)
        Me.T_Room.TabIndex = 42
        Me.T_Room.Text = "100"
        Me.T_Room.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Jog_Axis_Lable
        '
        Me.Jog_Axis_Lable.BackColor = System.Drawing.SystemColors.Control
        Me.Jog_Axis_Lable.Cursor = System.Windows.Forms.Cursors.Default
        Me.Jog_Axis_Lable.Font = New System.Drawing.Font("Times New Roman", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Jog_Axis_Lable.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Jog_Axis_Lable.Location = New System.Drawing.Point(16, 9)
        Me.Jog_Axis_Lable.Name = "Jog_Axis_Lable"
        Me.Jog_Axis_Lable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Jog_Axis_Lable.Size = New System.Drawing.Size(425, 38)
        Me.Jog_Axis_Lable.TabIndex = 44
        Me.Jog_Axis_Lable.Text = ">> Axis Pair : Axis 0, Axis 1"
        '
        'TwoDMotion32
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(582, 586)
        Me.Controls.Add(Me.C_J3)
        Me.Controls.Add(Me.C_J2)
        Me.Controls.Add(Me.C_J4)
        Me.Controls.Add(Me.C_J1)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame12)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Close_Renamed)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Jog_Axis_Lable)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(130, 37)
        Me.Name = "TwoDMotion32"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "8132 2D_Motion"
        Me.Frame8.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        CType(Me.DBoolean1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBoolean2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        CType(Me.Scope, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
