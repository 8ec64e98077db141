Partial Friend Class Config32
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Next_Card = New System.Windows.Forms.Button
		Me.Frame22 = New System.Windows.Forms.GroupBox
		Me.INT_Factor_RDY = New System.Windows.Forms.CheckBox
		Me.INT_Factor_OMF = New System.Windows.Forms.CheckBox
		Me.INT_Factor_HMF = New System.Windows.Forms.CheckBox
		Me.INT_Factor_ALM = New System.Windows.Forms.CheckBox
		Me.INT_Factor_IEL = New System.Windows.Forms.CheckBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.PIM_CWCCW_Mode = New System.Windows.Forms.RadioButton
		Me.PIM_1X_Phase_Mode = New System.Windows.Forms.RadioButton
		Me.PIM_2X_Phase_Mode = New System.Windows.Forms.RadioButton
		Me.PIM_4x_Phase_Mode = New System.Windows.Forms.RadioButton
		Me.Label4 = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Scaling_Factor = New System.Windows.Forms.TextBox
		Me.PIA_Disable = New System.Windows.Forms.RadioButton
		Me.PIA_Enable = New System.Windows.Forms.RadioButton
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.POM_CWCCW_Mode = New System.Windows.Forms.RadioButton
		Me.POMA_B_Phase_Mode = New System.Windows.Forms.RadioButton
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.Frame10 = New System.Windows.Forms.GroupBox
		Me.Frame12 = New System.Windows.Forms.GroupBox
		Me.SD_Active_High = New System.Windows.Forms.RadioButton
		Me.SD_Active_Low = New System.Windows.Forms.RadioButton
		Me.Frame11 = New System.Windows.Forms.GroupBox
		Me.SD_Enable = New System.Windows.Forms.RadioButton
		Me.SD_Disable = New System.Windows.Forms.RadioButton
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.Frame9 = New System.Windows.Forms.GroupBox
		Me.ORG_Donot_Latch = New System.Windows.Forms.RadioButton
		Me.ORG_Latch = New System.Windows.Forms.RadioButton
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me.ORG_Active_High = New System.Windows.Forms.RadioButton
		Me.ORG_Active_Low = New System.Windows.Forms.RadioButton
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.IS_Active_Low = New System.Windows.Forms.RadioButton
		Me.IS_Active_High = New System.Windows.Forms.RadioButton
		Me.Frame13 = New System.Windows.Forms.GroupBox
		Me.Frame16 = New System.Windows.Forms.GroupBox
		Me.Frame18 = New System.Windows.Forms.GroupBox
		Me.ALM_Immed_Stop = New System.Windows.Forms.RadioButton
		Me.ALM_Decel_Then_Stop = New System.Windows.Forms.RadioButton
		Me.Frame17 = New System.Windows.Forms.GroupBox
		Me.ALM_Active_High = New System.Windows.Forms.RadioButton
		Me.ALM_Active_Low = New System.Windows.Forms.RadioButton
		Me.Frame15 = New System.Windows.Forms.GroupBox
		Me.Frame19 = New System.Windows.Forms.GroupBox
		Me.INP_Active_High = New System.Windows.Forms.RadioButton
		Me.INP_Active_Low = New System.Windows.Forms.RadioButton
		Me.Frame14 = New System.Windows.Forms.GroupBox
		Me.INP_Enable = New System.Windows.Forms.RadioButton
		Me.INP_Disable = New System.Windows.Forms.RadioButton
		Me.Frame21 = New System.Windows.Forms.GroupBox
		Me.MPIM_CWCCW_Mode = New System.Windows.Forms.RadioButton
		Me.MPIM_1X_AB_Phase_Mode = New System.Windows.Forms.RadioButton
		Me.MPIM_2X_AB_Phase_Mode = New System.Windows.Forms.RadioButton
		Me.MPIM_4X_AB_Phase_Mode = New System.Windows.Forms.RadioButton
		Me.Frame20 = New System.Windows.Forms.GroupBox
		Me.HM_ORG_ILS = New System.Windows.Forms.RadioButton
		Me.HM_ORG_IHS = New System.Windows.Forms.RadioButton
		Me.HM_ORG = New System.Windows.Forms.RadioButton
		Me.Next_Axis = New System.Windows.Forms.Button
		Me.Save_Config = New System.Windows.Forms.Button
		Me.Load_Default = New System.Windows.Forms.Button
		Me.Close_Renamed = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.Configurate_Axis_Label = New System.Windows.Forms.Label
		Me.Configurate_Card_Label = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.IO_Status_PEL = New System.Windows.Forms.PictureBox
		Me.IO_Status_MEL = New System.Windows.Forms.PictureBox
		Me.IO_Status_PSD = New System.Windows.Forms.PictureBox
		Me.IO_Status_MSD = New System.Windows.Forms.PictureBox
		Me.IO_Status_ORG = New System.Windows.Forms.PictureBox
		Me.IO_Status_EZ = New System.Windows.Forms.PictureBox
		Me.IO_Status_ALM = New System.Windows.Forms.PictureBox
		Me.IO_Status_SVON = New System.Windows.Forms.PictureBox
		Me.IO_Status_RDY = New System.Windows.Forms.PictureBox
		Me.IO_Status_INP = New System.Windows.Forms.PictureBox
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.Frame22.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me.Frame12.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.Frame9.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.Frame13.SuspendLayout()
		Me.Frame16.SuspendLayout()
		Me.Frame18.SuspendLayout()
		Me.Frame17.SuspendLayout()
		Me.Frame15.SuspendLayout()
		Me.Frame19.SuspendLayout()
		Me.Frame14.SuspendLayout()
		Me.Frame21.SuspendLayout()
		Me.Frame20.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Next_Card
		'
		Me.Next_Card.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Card.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Card.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Next_Card.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Card.Location = New System.Drawing.Point(568, 448)
		Me.Next_Card.Name = "Next_Card"
		Me.Next_Card.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Card.Size = New System.Drawing.Size(72, 47)
		Me.Next_Card.TabIndex = 73
		Me.Next_Card.Text = "Next Card"
		'
		'Frame22
		'
		Me.Frame22.BackColor = System.Drawing.SystemColors.Control
		Me.Frame22.Controls.Add(Me.INT_Factor_RDY)
		Me.Frame22.Controls.Add(Me.INT_Factor_OMF)
		Me.Frame22.Controls.Add(Me.INT_Factor_HMF)
		Me.Frame22.Controls.Add(Me.INT_Factor_ALM)
		Me.Frame22.Controls.Add(Me.INT_Factor_IEL)
		Me.Frame22.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame22.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame22.Location = New System.Drawing.Point(488, 48)
		Me.Frame22.Name = "Frame22"
		Me.Frame22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame22.Size = New System.Drawing.Size(152, 184)
		Me.Frame22.TabIndex = 67
		Me.Frame22.TabStop = False
		Me.Frame22.Text = "INT Factor "
		'
		'INT_Factor_RDY
		'
		Me.INT_Factor_RDY.BackColor = System.Drawing.SystemColors.Control
		Me.INT_Factor_RDY.Cursor = System.Windows.Forms.Cursors.Default
		Me.INT_Factor_RDY.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INT_Factor_RDY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INT_Factor_RDY.Location = New System.Drawing.Point(8, 136)
		Me.INT_Factor_RDY.Name = "INT_Factor_RDY"
		Me.INT_Factor_RDY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INT_Factor_RDY.Size = New System.Drawing.Size(136, 20)
		Me.INT_Factor_RDY.TabIndex = 72
		Me.INT_Factor_RDY.Text = "Ready Signal Input"
		'
		'INT_Factor_OMF
		'
		Me.INT_Factor_OMF.BackColor = System.Drawing.SystemColors.Control
		Me.INT_Factor_OMF.Cursor = System.Windows.Forms.Cursors.Default
		Me.INT_Factor_OMF.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INT_Factor_OMF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INT_Factor_OMF.Location = New System.Drawing.Point(8, 104)
		Me.INT_Factor_OMF.Name = "INT_Factor_OMF"
		Me.INT_Factor_OMF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INT_Factor_OMF.Size = New System.Drawing.Size(144, 19)
		Me.INT_Factor_OMF.TabIndex = 71
		Me.INT_Factor_OMF.Text = "One Movement Finish"
		'
		'INT_Factor_HMF
		'
		Me.INT_Factor_HMF.BackColor = System.Drawing.SystemColors.Control
		Me.INT_Factor_HMF.Cursor = System.Windows.Forms.Cursors.Default
		Me.INT_Factor_HMF.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INT_Factor_HMF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INT_Factor_HMF.Location = New System.Drawing.Point(8, 80)
		Me.INT_Factor_HMF.Name = "INT_Factor_HMF"
		Me.INT_Factor_HMF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INT_Factor_HMF.Size = New System.Drawing.Size(128, 20)
		Me.INT_Factor_HMF.TabIndex = 70
		Me.INT_Factor_HMF.Text = "Home Mode Finish"
		'
		'INT_Factor_ALM
		'
		Me.INT_Factor_ALM.BackColor = System.Drawing.SystemColors.Control
		Me.INT_Factor_ALM.Cursor = System.Windows.Forms.Cursors.Default
		Me.INT_Factor_ALM.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INT_Factor_ALM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INT_Factor_ALM.Location = New System.Drawing.Point(8, 48)
		Me.INT_Factor_ALM.Name = "INT_Factor_ALM"
		Me.INT_Factor_ALM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INT_Factor_ALM.Size = New System.Drawing.Size(136, 20)
		Me.INT_Factor_ALM.TabIndex = 69
		Me.INT_Factor_ALM.Text = "Alarm Signal(ALM)"
		'
		'INT_Factor_IEL
		'
		Me.INT_Factor_IEL.BackColor = System.Drawing.SystemColors.Control
		Me.INT_Factor_IEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.INT_Factor_IEL.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INT_Factor_IEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INT_Factor_IEL.Location = New System.Drawing.Point(8, 24)
		Me.INT_Factor_IEL.Name = "INT_Factor_IEL"
		Me.INT_Factor_IEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INT_Factor_IEL.Size = New System.Drawing.Size(129, 19)
		Me.INT_Factor_IEL.TabIndex = 68
		Me.INT_Factor_IEL.Text = "Limit Switch(EL)"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Frame4)
		Me.Frame1.Controls.Add(Me.Frame3)
		Me.Frame1.Controls.Add(Me.Frame2)
		Me.Frame1.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ActiveCaption
		Me.Frame1.Location = New System.Drawing.Point(8, 46)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(144, 518)
		Me.Frame1.TabIndex = 51
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Pulse Mode"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.PIM_CWCCW_Mode)
		Me.Frame4.Controls.Add(Me.PIM_1X_Phase_Mode)
		Me.Frame4.Controls.Add(Me.PIM_2X_Phase_Mode)
		Me.Frame4.Controls.Add(Me.PIM_4x_Phase_Mode)
		Me.Frame4.Controls.Add(Me.Label4)
		Me.Frame4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame4.Location = New System.Drawing.Point(8, 323)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(128, 177)
		Me.Frame4.TabIndex = 60
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Pulse Input"
		'
		'PIM_CWCCW_Mode
		'
		Me.PIM_CWCCW_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.PIM_CWCCW_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.PIM_CWCCW_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PIM_CWCCW_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PIM_CWCCW_Mode.Location = New System.Drawing.Point(8, 138)
		Me.PIM_CWCCW_Mode.Name = "PIM_CWCCW_Mode"
		Me.PIM_CWCCW_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PIM_CWCCW_Mode.Size = New System.Drawing.Size(88, 20)
		Me.PIM_CWCCW_Mode.TabIndex = 64
		Me.PIM_CWCCW_Mode.TabStop = True
		Me.PIM_CWCCW_Mode.Text = "CW/CCW"
		'
		'PIM_1X_Phase_Mode
		'
		Me.PIM_1X_Phase_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.PIM_1X_Phase_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.PIM_1X_Phase_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PIM_1X_Phase_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PIM_1X_Phase_Mode.Location = New System.Drawing.Point(8, 111)
		Me.PIM_1X_Phase_Mode.Name = "PIM_1X_Phase_Mode"
		Me.PIM_1X_Phase_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PIM_1X_Phase_Mode.Size = New System.Drawing.Size(96, 19)
		Me.PIM_1X_Phase_Mode.TabIndex = 63
		Me.PIM_1X_Phase_Mode.TabStop = True
		Me.PIM_1X_Phase_Mode.Text = "1X AB Phase"
		'
		'PIM_2X_Phase_Mode
		'
		Me.PIM_2X_Phase_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.PIM_2X_Phase_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.PIM_2X_Phase_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PIM_2X_Phase_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PIM_2X_Phase_Mode.Location = New System.Drawing.Point(8, 83)
		Me.PIM_2X_Phase_Mode.Name = "PIM_2X_Phase_Mode"
		Me.PIM_2X_Phase_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PIM_2X_Phase_Mode.Size = New System.Drawing.Size(104, 20)
		Me.PIM_2X_Phase_Mode.TabIndex = 62
		Me.PIM_2X_Phase_Mode.TabStop = True
		Me.PIM_2X_Phase_Mode.Text = "2X AB Phase"
		'
		'PIM_4x_Phase_Mode
		'
		Me.PIM_4x_Phase_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.PIM_4x_Phase_Mode.Checked = True
		Me.PIM_4x_Phase_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.PIM_4x_Phase_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PIM_4x_Phase_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PIM_4x_Phase_Mode.Location = New System.Drawing.Point(8, 55)
		Me.PIM_4x_Phase_Mode.Name = "PIM_4x_Phase_Mode"
		Me.PIM_4x_Phase_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PIM_4x_Phase_Mode.Size = New System.Drawing.Size(104, 20)
		Me.PIM_4x_Phase_Mode.TabIndex = 61
		Me.PIM_4x_Phase_Mode.TabStop = True
		Me.PIM_4x_Phase_Mode.Text = "4X AB Phase"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(48, 28)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(49, 19)
		Me.Label4.TabIndex = 65
		Me.Label4.Text = "EA, EB"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Scaling_Factor)
		Me.Frame3.Controls.Add(Me.PIA_Disable)
		Me.Frame3.Controls.Add(Me.PIA_Enable)
		Me.Frame3.Controls.Add(Me.Label3)
		Me.Frame3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame3.Location = New System.Drawing.Point(8, 157)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(128, 158)
		Me.Frame3.TabIndex = 55
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Input Active"
		'
		'Scaling_Factor
		'
		Me.Scaling_Factor.AcceptsReturn = True
		Me.Scaling_Factor.AutoSize = False
		Me.Scaling_Factor.BackColor = System.Drawing.SystemColors.Window
		Me.Scaling_Factor.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Scaling_Factor.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Scaling_Factor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Scaling_Factor.Location = New System.Drawing.Point(32, 92)
		Me.Scaling_Factor.MaxLength = 0
		Me.Scaling_Factor.Name = "Scaling_Factor"
		Me.Scaling_Factor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Scaling_Factor.Size = New System.Drawing.Size(65, 29)
		Me.Scaling_Factor.TabIndex = 58
		Me.Scaling_Factor.Text = "1.0"
		Me.Scaling_Factor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'PIA_Disable
		'
		Me.PIA_Disable.BackColor = System.Drawing.SystemColors.Control
		Me.PIA_Disable.Checked = True
		Me.PIA_Disable.Cursor = System.Windows.Forms.Cursors.Default
		Me.PIA_Disable.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PIA_Disable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PIA_Disable.Location = New System.Drawing.Point(8, 129)
		Me.PIA_Disable.Name = "PIA_Disable"
		Me.PIA_Disable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PIA_Disable.Size = New System.Drawing.Size(97, 20)
		Me.PIA_Disable.TabIndex = 57
		Me.PIA_Disable.TabStop = True
		Me.PIA_Disable.Text = "Disable"
		'
		'PIA_Enable
		'
		Me.PIA_Enable.BackColor = System.Drawing.SystemColors.Control
		Me.PIA_Enable.Cursor = System.Windows.Forms.Cursors.Default
		Me.PIA_Enable.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PIA_Enable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PIA_Enable.Location = New System.Drawing.Point(8, 32)
		Me.PIA_Enable.Name = "PIA_Enable"
		Me.PIA_Enable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PIA_Enable.Size = New System.Drawing.Size(65, 20)
		Me.PIA_Enable.TabIndex = 56
		Me.PIA_Enable.TabStop = True
		Me.PIA_Enable.Text = "Enable"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(24, 65)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(88, 19)
		Me.Label3.TabIndex = 59
		Me.Label3.Text = "Scaling Factor"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.POM_CWCCW_Mode)
		Me.Frame2.Controls.Add(Me.POMA_B_Phase_Mode)
		Me.Frame2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame2.Location = New System.Drawing.Point(8, 28)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(128, 121)
		Me.Frame2.TabIndex = 52
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Pulse Output"
		'
		'POM_CWCCW_Mode
		'
		Me.POM_CWCCW_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.POM_CWCCW_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.POM_CWCCW_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.POM_CWCCW_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.POM_CWCCW_Mode.Location = New System.Drawing.Point(8, 80)
		Me.POM_CWCCW_Mode.Name = "POM_CWCCW_Mode"
		Me.POM_CWCCW_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.POM_CWCCW_Mode.Size = New System.Drawing.Size(120, 20)
		Me.POM_CWCCW_Mode.TabIndex = 54
		Me.POM_CWCCW_Mode.TabStop = True
		Me.POM_CWCCW_Mode.Text = "CW/CCW Mode"
		'
		'POMA_B_Phase_Mode
		'
		Me.POMA_B_Phase_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.POMA_B_Phase_Mode.Checked = True
		Me.POMA_B_Phase_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.POMA_B_Phase_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.POMA_B_Phase_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.POMA_B_Phase_Mode.Location = New System.Drawing.Point(8, 32)
		Me.POMA_B_Phase_Mode.Name = "POMA_B_Phase_Mode"
		Me.POMA_B_Phase_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.POMA_B_Phase_Mode.Size = New System.Drawing.Size(104, 32)
		Me.POMA_B_Phase_Mode.TabIndex = 53
		Me.POMA_B_Phase_Mode.TabStop = True
		Me.POMA_B_Phase_Mode.Text = "OUT/DIR  Mode"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.Frame10)
		Me.Frame5.Controls.Add(Me.Frame8)
		Me.Frame5.Controls.Add(Me.Frame6)
		Me.Frame5.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame5.Location = New System.Drawing.Point(160, 48)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(152, 518)
		Me.Frame5.TabIndex = 31
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Mech Signal"
		'
		'Frame10
		'
		Me.Frame10.BackColor = System.Drawing.SystemColors.Control
		Me.Frame10.Controls.Add(Me.Frame12)
		Me.Frame10.Controls.Add(Me.Frame11)
		Me.Frame10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame10.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame10.Location = New System.Drawing.Point(8, 323)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame10.Size = New System.Drawing.Size(136, 177)
		Me.Frame10.TabIndex = 43
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "SD Signal"
		'
		'Frame12
		'
		Me.Frame12.BackColor = System.Drawing.SystemColors.Control
		Me.Frame12.Controls.Add(Me.SD_Active_High)
		Me.Frame12.Controls.Add(Me.SD_Active_Low)
		Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame12.Location = New System.Drawing.Point(8, 92)
		Me.Frame12.Name = "Frame12"
		Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame12.Size = New System.Drawing.Size(120, 75)
		Me.Frame12.TabIndex = 47
		Me.Frame12.TabStop = False
		'
		'SD_Active_High
		'
		Me.SD_Active_High.BackColor = System.Drawing.SystemColors.Control
		Me.SD_Active_High.Cursor = System.Windows.Forms.Cursors.Default
		Me.SD_Active_High.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SD_Active_High.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SD_Active_High.Location = New System.Drawing.Point(8, 46)
		Me.SD_Active_High.Name = "SD_Active_High"
		Me.SD_Active_High.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SD_Active_High.Size = New System.Drawing.Size(97, 20)
		Me.SD_Active_High.TabIndex = 49
		Me.SD_Active_High.TabStop = True
		Me.SD_Active_High.Text = "Active High"
		'
		'SD_Active_Low
		'
		Me.SD_Active_Low.BackColor = System.Drawing.SystemColors.Control
		Me.SD_Active_Low.Checked = True
		Me.SD_Active_Low.Cursor = System.Windows.Forms.Cursors.Default
		Me.SD_Active_Low.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SD_Active_Low.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SD_Active_Low.Location = New System.Drawing.Point(8, 18)
		Me.SD_Active_Low.Name = "SD_Active_Low"
		Me.SD_Active_Low.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SD_Active_Low.Size = New System.Drawing.Size(97, 20)
		Me.SD_Active_Low.TabIndex = 48
		Me.SD_Active_Low.TabStop = True
		Me.SD_Active_Low.Text = "Active Low"
		'
		'Frame11
		'
		Me.Frame11.BackColor = System.Drawing.SystemColors.Control
		Me.Frame11.Controls.Add(Me.SD_Enable)
		Me.Frame11.Controls.Add(Me.SD_Disable)
		Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame11.Location = New System.Drawing.Point(8, 18)
		Me.Frame11.Name = "Frame11"
		Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame11.Size = New System.Drawing.Size(120, 66)
		Me.Frame11.TabIndex = 44
		Me.Frame11.TabStop = False
		'
		'SD_Enable
		'
		Me.SD_Enable.BackColor = System.Drawing.SystemColors.Control
		Me.SD_Enable.Cursor = System.Windows.Forms.Cursors.Default
		Me.SD_Enable.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SD_Enable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SD_Enable.Location = New System.Drawing.Point(8, 37)
		Me.SD_Enable.Name = "SD_Enable"
		Me.SD_Enable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SD_Enable.Size = New System.Drawing.Size(97, 20)
		Me.SD_Enable.TabIndex = 46
		Me.SD_Enable.TabStop = True
		Me.SD_Enable.Text = "Enable"
		'
		'SD_Disable
		'
		Me.SD_Disable.BackColor = System.Drawing.SystemColors.Control
		Me.SD_Disable.Checked = True
		Me.SD_Disable.Cursor = System.Windows.Forms.Cursors.Default
		Me.SD_Disable.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SD_Disable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SD_Disable.Location = New System.Drawing.Point(8, 9)
		Me.SD_Disable.Name = "SD_Disable"
		Me.SD_Disable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SD_Disable.Size = New System.Drawing.Size(97, 20)
		Me.SD_Disable.TabIndex = 45
		Me.SD_Disable.TabStop = True
		Me.SD_Disable.Text = "Disable"
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.Frame9)
		Me.Frame8.Controls.Add(Me.Frame7)
		Me.Frame8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame8.Location = New System.Drawing.Point(8, 32)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(136, 184)
		Me.Frame8.TabIndex = 35
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "ORG Signal"
		'
		'Frame9
		'
		Me.Frame9.BackColor = System.Drawing.SystemColors.Control
		Me.Frame9.Controls.Add(Me.ORG_Donot_Latch)
		Me.Frame9.Controls.Add(Me.ORG_Latch)
		Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame9.Location = New System.Drawing.Point(8, 104)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame9.Size = New System.Drawing.Size(120, 75)
		Me.Frame9.TabIndex = 39
		Me.Frame9.TabStop = False
		'
		'ORG_Donot_Latch
		'
		Me.ORG_Donot_Latch.BackColor = System.Drawing.SystemColors.Control
		Me.ORG_Donot_Latch.Checked = True
		Me.ORG_Donot_Latch.Cursor = System.Windows.Forms.Cursors.Default
		Me.ORG_Donot_Latch.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ORG_Donot_Latch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ORG_Donot_Latch.Location = New System.Drawing.Point(8, 46)
		Me.ORG_Donot_Latch.Name = "ORG_Donot_Latch"
		Me.ORG_Donot_Latch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ORG_Donot_Latch.Size = New System.Drawing.Size(96, 20)
		Me.ORG_Donot_Latch.TabIndex = 41
		Me.ORG_Donot_Latch.TabStop = True
		Me.ORG_Donot_Latch.Text = "Do not Latch"
		'
		'ORG_Latch
		'
		Me.ORG_Latch.BackColor = System.Drawing.SystemColors.Control
		Me.ORG_Latch.Cursor = System.Windows.Forms.Cursors.Default
		Me.ORG_Latch.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ORG_Latch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ORG_Latch.Location = New System.Drawing.Point(8, 18)
		Me.ORG_Latch.Name = "ORG_Latch"
		Me.ORG_Latch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ORG_Latch.Size = New System.Drawing.Size(89, 20)
		Me.ORG_Latch.TabIndex = 40
		Me.ORG_Latch.TabStop = True
		Me.ORG_Latch.Text = "Latch"
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.ORG_Active_High)
		Me.Frame7.Controls.Add(Me.ORG_Active_Low)
		Me.Frame7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(8, 24)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(120, 72)
		Me.Frame7.TabIndex = 36
		Me.Frame7.TabStop = False
		'
		'ORG_Active_High
		'
		Me.ORG_Active_High.BackColor = System.Drawing.SystemColors.Control
		Me.ORG_Active_High.Cursor = System.Windows.Forms.Cursors.Default
		Me.ORG_Active_High.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ORG_Active_High.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ORG_Active_High.Location = New System.Drawing.Point(8, 46)
		Me.ORG_Active_High.Name = "ORG_Active_High"
		Me.ORG_Active_High.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ORG_Active_High.Size = New System.Drawing.Size(97, 20)
		Me.ORG_Active_High.TabIndex = 38
		Me.ORG_Active_High.TabStop = True
		Me.ORG_Active_High.Text = "Active High"
		'
		'ORG_Active_Low
		'
		Me.ORG_Active_Low.BackColor = System.Drawing.SystemColors.Control
		Me.ORG_Active_Low.Checked = True
		Me.ORG_Active_Low.Cursor = System.Windows.Forms.Cursors.Default
		Me.ORG_Active_Low.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ORG_Active_Low.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ORG_Active_Low.Location = New System.Drawing.Point(8, 18)
		Me.ORG_Active_Low.Name = "ORG_Active_Low"
		Me.ORG_Active_Low.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ORG_Active_Low.Size = New System.Drawing.Size(97, 20)
		Me.ORG_Active_Low.TabIndex = 37
		Me.ORG_Active_Low.TabStop = True
		Me.ORG_Active_Low.Text = "Active Low"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.IS_Active_Low)
		Me.Frame6.Controls.Add(Me.IS_Active_High)
		Me.Frame6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame6.Location = New System.Drawing.Point(8, 231)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(136, 84)
		Me.Frame6.TabIndex = 32
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Index Signal"
		'
		'IS_Active_Low
		'
		Me.IS_Active_Low.BackColor = System.Drawing.SystemColors.Control
		Me.IS_Active_Low.Checked = True
		Me.IS_Active_Low.Cursor = System.Windows.Forms.Cursors.Default
		Me.IS_Active_Low.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.IS_Active_Low.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IS_Active_Low.Location = New System.Drawing.Point(8, 28)
		Me.IS_Active_Low.Name = "IS_Active_Low"
		Me.IS_Active_Low.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IS_Active_Low.Size = New System.Drawing.Size(97, 19)
		Me.IS_Active_Low.TabIndex = 34
		Me.IS_Active_Low.TabStop = True
		Me.IS_Active_Low.Text = "Active Low"
		'
		'IS_Active_High
		'
		Me.IS_Active_High.BackColor = System.Drawing.SystemColors.Control
		Me.IS_Active_High.Cursor = System.Windows.Forms.Cursors.Default
		Me.IS_Active_High.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.IS_Active_High.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IS_Active_High.Location = New System.Drawing.Point(8, 55)
		Me.IS_Active_High.Name = "IS_Active_High"
		Me.IS_Active_High.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IS_Active_High.Size = New System.Drawing.Size(104, 20)
		Me.IS_Active_High.TabIndex = 33
		Me.IS_Active_High.TabStop = True
		Me.IS_Active_High.Text = "Active High"
		'
		'Frame13
		'
		Me.Frame13.BackColor = System.Drawing.SystemColors.Control
		Me.Frame13.Controls.Add(Me.Frame16)
		Me.Frame13.Controls.Add(Me.Frame15)
		Me.Frame13.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame13.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame13.Location = New System.Drawing.Point(320, 48)
		Me.Frame13.Name = "Frame13"
		Me.Frame13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame13.Size = New System.Drawing.Size(160, 417)
		Me.Frame13.TabIndex = 14
		Me.Frame13.TabStop = False
		Me.Frame13.Text = "Motor Signal"
		'
		'Frame16
		'
		Me.Frame16.BackColor = System.Drawing.SystemColors.Control
		Me.Frame16.Controls.Add(Me.Frame18)
		Me.Frame16.Controls.Add(Me.Frame17)
		Me.Frame16.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame16.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame16.Location = New System.Drawing.Point(8, 28)
		Me.Frame16.Name = "Frame16"
		Me.Frame16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame16.Size = New System.Drawing.Size(144, 185)
		Me.Frame16.TabIndex = 23
		Me.Frame16.TabStop = False
		Me.Frame16.Text = "Alarm Signal"
		'
		'Frame18
		'
		Me.Frame18.BackColor = System.Drawing.SystemColors.Control
		Me.Frame18.Controls.Add(Me.ALM_Immed_Stop)
		Me.Frame18.Controls.Add(Me.ALM_Decel_Then_Stop)
		Me.Frame18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame18.Location = New System.Drawing.Point(8, 104)
		Me.Frame18.Name = "Frame18"
		Me.Frame18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame18.Size = New System.Drawing.Size(128, 75)
		Me.Frame18.TabIndex = 27
		Me.Frame18.TabStop = False
		'
		'ALM_Immed_Stop
		'
		Me.ALM_Immed_Stop.BackColor = System.Drawing.SystemColors.Control
		Me.ALM_Immed_Stop.Checked = True
		Me.ALM_Immed_Stop.Cursor = System.Windows.Forms.Cursors.Default
		Me.ALM_Immed_Stop.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ALM_Immed_Stop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ALM_Immed_Stop.Location = New System.Drawing.Point(8, 46)
		Me.ALM_Immed_Stop.Name = "ALM_Immed_Stop"
		Me.ALM_Immed_Stop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ALM_Immed_Stop.Size = New System.Drawing.Size(89, 20)
		Me.ALM_Immed_Stop.TabIndex = 29
		Me.ALM_Immed_Stop.TabStop = True
		Me.ALM_Immed_Stop.Text = "Immed. Stop"
		'
		'ALM_Decel_Then_Stop
		'
		Me.ALM_Decel_Then_Stop.BackColor = System.Drawing.SystemColors.Control
		Me.ALM_Decel_Then_Stop.Cursor = System.Windows.Forms.Cursors.Default
		Me.ALM_Decel_Then_Stop.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ALM_Decel_Then_Stop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ALM_Decel_Then_Stop.Location = New System.Drawing.Point(8, 18)
		Me.ALM_Decel_Then_Stop.Name = "ALM_Decel_Then_Stop"
		Me.ALM_Decel_Then_Stop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ALM_Decel_Then_Stop.Size = New System.Drawing.Size(113, 20)
		Me.ALM_Decel_Then_Stop.TabIndex = 28
		Me.ALM_Decel_Then_Stop.TabStop = True
		Me.ALM_Decel_Then_Stop.Text = "Decel Then Stop"
		'
		'Frame17
		'
		Me.Frame17.BackColor = System.Drawing.SystemColors.Control
		Me.Frame17.Controls.Add(Me.ALM_Active_High)
		Me.Frame17.Controls.Add(Me.ALM_Active_Low)
		Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame17.Location = New System.Drawing.Point(8, 16)
		Me.Frame17.Name = "Frame17"
		Me.Frame17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame17.Size = New System.Drawing.Size(128, 75)
		Me.Frame17.TabIndex = 24
		Me.Frame17.TabStop = False
		'
		'ALM_Active_High
		'
		Me.ALM_Active_High.BackColor = System.Drawing.SystemColors.Control
		Me.ALM_Active_High.Cursor = System.Windows.Forms.Cursors.Default
		Me.ALM_Active_High.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ALM_Active_High.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ALM_Active_High.Location = New System.Drawing.Point(8, 46)
		Me.ALM_Active_High.Name = "ALM_Active_High"
		Me.ALM_Active_High.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ALM_Active_High.Size = New System.Drawing.Size(89, 20)
		Me.ALM_Active_High.TabIndex = 26
		Me.ALM_Active_High.TabStop = True
		Me.ALM_Active_High.Text = "Active High"
		'
		'ALM_Active_Low
		'
		Me.ALM_Active_Low.BackColor = System.Drawing.SystemColors.Control
		Me.ALM_Active_Low.Checked = True
		Me.ALM_Active_Low.Cursor = System.Windows.Forms.Cursors.Default
		Me.ALM_Active_Low.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ALM_Active_Low.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ALM_Active_Low.Location = New System.Drawing.Point(8, 18)
		Me.ALM_Active_Low.Name = "ALM_Active_Low"
		Me.ALM_Active_Low.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ALM_Active_Low.Size = New System.Drawing.Size(89, 20)
		Me.ALM_Active_Low.TabIndex = 25
		Me.ALM_Active_Low.TabStop = True
		Me.ALM_Active_Low.Text = "Active Low"
		'
		'Frame15
		'
		Me.Frame15.BackColor = System.Drawing.SystemColors.Control
		Me.Frame15.Controls.Add(Me.Frame19)
		Me.Frame15.Controls.Add(Me.Frame14)
		Me.Frame15.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame15.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame15.Location = New System.Drawing.Point(8, 222)
		Me.Frame15.Name = "Frame15"
		Me.Frame15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame15.Size = New System.Drawing.Size(144, 185)
		Me.Frame15.TabIndex = 15
		Me.Frame15.TabStop = False
		Me.Frame15.Text = "INP Signal"
		'
		'Frame19
		'
		Me.Frame19.BackColor = System.Drawing.SystemColors.Control
		Me.Frame19.Controls.Add(Me.INP_Active_High)
		Me.Frame19.Controls.Add(Me.INP_Active_Low)
		Me.Frame19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame19.Location = New System.Drawing.Point(8, 104)
		Me.Frame19.Name = "Frame19"
		Me.Frame19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame19.Size = New System.Drawing.Size(128, 75)
		Me.Frame19.TabIndex = 19
		Me.Frame19.TabStop = False
		'
		'INP_Active_High
		'
		Me.INP_Active_High.BackColor = System.Drawing.SystemColors.Control
		Me.INP_Active_High.Cursor = System.Windows.Forms.Cursors.Default
		Me.INP_Active_High.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INP_Active_High.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INP_Active_High.Location = New System.Drawing.Point(8, 46)
		Me.INP_Active_High.Name = "INP_Active_High"
		Me.INP_Active_High.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INP_Active_High.Size = New System.Drawing.Size(89, 20)
		Me.INP_Active_High.TabIndex = 21
		Me.INP_Active_High.TabStop = True
		Me.INP_Active_High.Text = "Active High"
		'
		'INP_Active_Low
		'
		Me.INP_Active_Low.BackColor = System.Drawing.SystemColors.Control
		Me.INP_Active_Low.Checked = True
		Me.INP_Active_Low.Cursor = System.Windows.Forms.Cursors.Default
		Me.INP_Active_Low.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INP_Active_Low.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INP_Active_Low.Location = New System.Drawing.Point(8, 18)
		Me.INP_Active_Low.Name = "INP_Active_Low"
		Me.INP_Active_Low.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INP_Active_Low.Size = New System.Drawing.Size(89, 20)
		Me.INP_Active_Low.TabIndex = 20
		Me.INP_Active_Low.TabStop = True
		Me.INP_Active_Low.Text = "Active Low"
		'
		'Frame14
		'
		Me.Frame14.BackColor = System.Drawing.SystemColors.Control
		Me.Frame14.Controls.Add(Me.INP_Enable)
		Me.Frame14.Controls.Add(Me.INP_Disable)
		Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame14.Location = New System.Drawing.Point(8, 16)
		Me.Frame14.Name = "Frame14"
		Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame14.Size = New System.Drawing.Size(128, 75)
		Me.Frame14.TabIndex = 16
		Me.Frame14.TabStop = False
		'
		'INP_Enable
		'
		Me.INP_Enable.BackColor = System.Drawing.SystemColors.Control
		Me.INP_Enable.Cursor = System.Windows.Forms.Cursors.Default
		Me.INP_Enable.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INP_Enable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INP_Enable.Location = New System.Drawing.Point(16, 46)
		Me.INP_Enable.Name = "INP_Enable"
		Me.INP_Enable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INP_Enable.Size = New System.Drawing.Size(65, 20)
		Me.INP_Enable.TabIndex = 18
		Me.INP_Enable.TabStop = True
		Me.INP_Enable.Text = "Enable"
		'
		'INP_Disable
		'
		Me.INP_Disable.BackColor = System.Drawing.SystemColors.Control
		Me.INP_Disable.Checked = True
		Me.INP_Disable.Cursor = System.Windows.Forms.Cursors.Default
		Me.INP_Disable.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.INP_Disable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.INP_Disable.Location = New System.Drawing.Point(16, 9)
		Me.INP_Disable.Name = "INP_Disable"
		Me.INP_Disable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.INP_Disable.Size = New System.Drawing.Size(65, 29)
		Me.INP_Disable.TabIndex = 17
		Me.INP_Disable.TabStop = True
		Me.INP_Disable.Text = "Disable"
		'
		'Frame21
		'
		Me.Frame21.BackColor = System.Drawing.SystemColors.Control
		Me.Frame21.Controls.Add(Me.MPIM_CWCCW_Mode)
		Me.Frame21.Controls.Add(Me.MPIM_1X_AB_Phase_Mode)
		Me.Frame21.Controls.Add(Me.MPIM_2X_AB_Phase_Mode)
		Me.Frame21.Controls.Add(Me.MPIM_4X_AB_Phase_Mode)
		Me.Frame21.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame21.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame21.Location = New System.Drawing.Point(320, 472)
		Me.Frame21.Name = "Frame21"
		Me.Frame21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame21.Size = New System.Drawing.Size(217, 93)
		Me.Frame21.TabIndex = 9
		Me.Frame21.TabStop = False
		Me.Frame21.Text = "Pulser Input Mode"
		'
		'MPIM_CWCCW_Mode
		'
		Me.MPIM_CWCCW_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.MPIM_CWCCW_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.MPIM_CWCCW_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MPIM_CWCCW_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MPIM_CWCCW_Mode.Location = New System.Drawing.Point(112, 65)
		Me.MPIM_CWCCW_Mode.Name = "MPIM_CWCCW_Mode"
		Me.MPIM_CWCCW_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MPIM_CWCCW_Mode.Size = New System.Drawing.Size(81, 19)
		Me.MPIM_CWCCW_Mode.TabIndex = 11
		Me.MPIM_CWCCW_Mode.TabStop = True
		Me.MPIM_CWCCW_Mode.Text = "CW/CCW"
		'
		'MPIM_1X_AB_Phase_Mode
		'
		Me.MPIM_1X_AB_Phase_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.MPIM_1X_AB_Phase_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.MPIM_1X_AB_Phase_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MPIM_1X_AB_Phase_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MPIM_1X_AB_Phase_Mode.Location = New System.Drawing.Point(8, 65)
		Me.MPIM_1X_AB_Phase_Mode.Name = "MPIM_1X_AB_Phase_Mode"
		Me.MPIM_1X_AB_Phase_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MPIM_1X_AB_Phase_Mode.Size = New System.Drawing.Size(97, 19)
		Me.MPIM_1X_AB_Phase_Mode.TabIndex = 13
		Me.MPIM_1X_AB_Phase_Mode.TabStop = True
		Me.MPIM_1X_AB_Phase_Mode.Text = "1X AB Phase"
		'
		'MPIM_2X_AB_Phase_Mode
		'
		Me.MPIM_2X_AB_Phase_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.MPIM_2X_AB_Phase_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.MPIM_2X_AB_Phase_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MPIM_2X_AB_Phase_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MPIM_2X_AB_Phase_Mode.Location = New System.Drawing.Point(112, 37)
		Me.MPIM_2X_AB_Phase_Mode.Name = "MPIM_2X_AB_Phase_Mode"
		Me.MPIM_2X_AB_Phase_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MPIM_2X_AB_Phase_Mode.Size = New System.Drawing.Size(97, 20)
		Me.MPIM_2X_AB_Phase_Mode.TabIndex = 12
		Me.MPIM_2X_AB_Phase_Mode.TabStop = True
		Me.MPIM_2X_AB_Phase_Mode.Text = "2X AB Phase"
		'
		'MPIM_4X_AB_Phase_Mode
		'
		Me.MPIM_4X_AB_Phase_Mode.BackColor = System.Drawing.SystemColors.Control
		Me.MPIM_4X_AB_Phase_Mode.Checked = True
		Me.MPIM_4X_AB_Phase_Mode.Cursor = System.Windows.Forms.Cursors.Default
		Me.MPIM_4X_AB_Phase_Mode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MPIM_4X_AB_Phase_Mode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MPIM_4X_AB_Phase_Mode.Location = New System.Drawing.Point(8, 37)
		Me.MPIM_4X_AB_Phase_Mode.Name = "MPIM_4X_AB_Phase_Mode"
		Me.MPIM_4X_AB_Phase_Mode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MPIM_4X_AB_Phase_Mode.Size = New System.Drawing.Size(97, 20)
		Me.MPIM_4X_AB_Phase_Mode.TabIndex = 10
		Me.MPIM_4X_AB_Phase_Mode.TabStop = True
		Me.MPIM_4X_AB_Phase_Mode.Text = "4X AB Phase "
		'
		'Frame20
		'
		Me.Frame20.BackColor = System.Drawing.SystemColors.Control
		Me.Frame20.Controls.Add(Me.HM_ORG_ILS)
		Me.Frame20.Controls.Add(Me.HM_ORG_IHS)
		Me.Frame20.Controls.Add(Me.HM_ORG)
		Me.Frame20.Font = New System.Drawing.Font("Times New Roman", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame20.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame20.Location = New System.Drawing.Point(488, 240)
		Me.Frame20.Name = "Frame20"
		Me.Frame20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame20.Size = New System.Drawing.Size(152, 184)
		Me.Frame20.TabIndex = 5
		Me.Frame20.TabStop = False
		Me.Frame20.Text = "Home Mode"
		'
		'HM_ORG_ILS
		'
		Me.HM_ORG_ILS.BackColor = System.Drawing.SystemColors.Control
		Me.HM_ORG_ILS.Cursor = System.Windows.Forms.Cursors.Default
		Me.HM_ORG_ILS.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HM_ORG_ILS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.HM_ORG_ILS.Location = New System.Drawing.Point(16, 111)
		Me.HM_ORG_ILS.Name = "HM_ORG_ILS"
		Me.HM_ORG_ILS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HM_ORG_ILS.Size = New System.Drawing.Size(112, 38)
		Me.HM_ORG_ILS.TabIndex = 8
		Me.HM_ORG_ILS.TabStop = True
		Me.HM_ORG_ILS.Text = "ORG then Index Low Speed"
		'
		'HM_ORG_IHS
		'
		Me.HM_ORG_IHS.BackColor = System.Drawing.SystemColors.Control
		Me.HM_ORG_IHS.Cursor = System.Windows.Forms.Cursors.Default
		Me.HM_ORG_IHS.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HM_ORG_IHS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.HM_ORG_IHS.Location = New System.Drawing.Point(16, 65)
		Me.HM_ORG_IHS.Name = "HM_ORG_IHS"
		Me.HM_ORG_IHS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HM_ORG_IHS.Size = New System.Drawing.Size(112, 38)
		Me.HM_ORG_IHS.TabIndex = 7
		Me.HM_ORG_IHS.TabStop = True
		Me.HM_ORG_IHS.Text = "ORG then Index High Speed"
		'
		'HM_ORG
		'
		Me.HM_ORG.BackColor = System.Drawing.SystemColors.Control
		Me.HM_ORG.Checked = True
		Me.HM_ORG.Cursor = System.Windows.Forms.Cursors.Default
		Me.HM_ORG.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HM_ORG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.HM_ORG.Location = New System.Drawing.Point(16, 37)
		Me.HM_ORG.Name = "HM_ORG"
		Me.HM_ORG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HM_ORG.Size = New System.Drawing.Size(104, 20)
		Me.HM_ORG.TabIndex = 6
		Me.HM_ORG.TabStop = True
		Me.HM_ORG.Text = "ORG Only"
		'
		'Next_Axis
		'
		Me.Next_Axis.BackColor = System.Drawing.SystemColors.Control
		Me.Next_Axis.Cursor = System.Windows.Forms.Cursors.Default
		Me.Next_Axis.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Next_Axis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Next_Axis.Location = New System.Drawing.Point(648, 448)
		Me.Next_Axis.Name = "Next_Axis"
		Me.Next_Axis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Next_Axis.Size = New System.Drawing.Size(72, 47)
		Me.Next_Axis.TabIndex = 4
		Me.Next_Axis.Text = "Next Axis"
		'
		'Save_Config
		'
		Me.Save_Config.BackColor = System.Drawing.SystemColors.Control
		Me.Save_Config.Cursor = System.Windows.Forms.Cursors.Default
		Me.Save_Config.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Save_Config.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Save_Config.Location = New System.Drawing.Point(568, 512)
		Me.Save_Config.Name = "Save_Config"
		Me.Save_Config.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Save_Config.Size = New System.Drawing.Size(72, 47)
		Me.Save_Config.TabIndex = 3
		Me.Save_Config.Text = "Save Config."
		'
		'Load_Default
		'
		Me.Load_Default.BackColor = System.Drawing.SystemColors.Control
		Me.Load_Default.Cursor = System.Windows.Forms.Cursors.Default
		Me.Load_Default.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Load_Default.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Load_Default.Location = New System.Drawing.Point(648, 512)
		Me.Load_Default.Name = "Load_Default"
		Me.Load_Default.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Load_Default.Size = New System.Drawing.Size(72, 47)
		Me.Load_Default.TabIndex = 1
		Me.Load_Default.Text = "Default"
		'
		'Close_Renamed
		'
		Me.Close_Renamed.BackColor = System.Drawing.SystemColors.Control
		Me.Close_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.Close_Renamed.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Close_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Close_Renamed.Location = New System.Drawing.Point(432, 568)
		Me.Close_Renamed.Name = "Close_Renamed"
		Me.Close_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Close_Renamed.Size = New System.Drawing.Size(152, 47)
		Me.Close_Renamed.TabIndex = 0
		Me.Close_Renamed.Text = "Close"
		Me.Close_Renamed.Visible = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
		Me.Label1.Location = New System.Drawing.Point(24, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(112, 38)
		Me.Label1.TabIndex = 74
		Me.Label1.Text = "PCI-8132"
		'
		'Configurate_Axis_Label
		'
		Me.Configurate_Axis_Label.BackColor = System.Drawing.SystemColors.Control
		Me.Configurate_Axis_Label.Cursor = System.Windows.Forms.Cursors.Default
		Me.Configurate_Axis_Label.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Configurate_Axis_Label.ForeColor = System.Drawing.SystemColors.Desktop
		Me.Configurate_Axis_Label.Location = New System.Drawing.Point(440, 8)
		Me.Configurate_Axis_Label.Name = "Configurate_Axis_Label"
		Me.Configurate_Axis_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Configurate_Axis_Label.Size = New System.Drawing.Size(240, 38)
		Me.Configurate_Axis_Label.TabIndex = 66
		Me.Configurate_Axis_Label.Text = "Axis no : Axis 0 "
		'
		'Configurate_Card_Label
		'
		Me.Configurate_Card_Label.BackColor = System.Drawing.SystemColors.Control
		Me.Configurate_Card_Label.Cursor = System.Windows.Forms.Cursors.Default
		Me.Configurate_Card_Label.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Configurate_Card_Label.ForeColor = System.Drawing.SystemColors.Desktop
		Me.Configurate_Card_Label.Location = New System.Drawing.Point(176, 8)
		Me.Configurate_Card_Label.Name = "Configurate_Card_Label"
		Me.Configurate_Card_Label.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Configurate_Card_Label.Size = New System.Drawing.Size(240, 38)
		Me.Configurate_Card_Label.TabIndex = 75
		Me.Configurate_Card_Label.Text = "Card no : Card 0 "
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Me.IO_Status_PEL)
		Me.GroupBox1.Controls.Add(Me.IO_Status_MEL)
		Me.GroupBox1.Controls.Add(Me.IO_Status_PSD)
		Me.GroupBox1.Controls.Add(Me.IO_Status_MSD)
		Me.GroupBox1.Controls.Add(Me.IO_Status_ORG)
		Me.GroupBox1.Controls.Add(Me.IO_Status_EZ)
		Me.GroupBox1.Controls.Add(Me.IO_Status_ALM)
		Me.GroupBox1.Controls.Add(Me.IO_Status_SVON)
		Me.GroupBox1.Controls.Add(Me.IO_Status_RDY)
		Me.GroupBox1.Controls.Add(Me.IO_Status_INP)
		Me.GroupBox1.Controls.Add(Me.Label28)
		Me.GroupBox1.Controls.Add(Me.Label29)
		Me.GroupBox1.Controls.Add(Me.Label30)
		Me.GroupBox1.Controls.Add(Me.Label32)
		Me.GroupBox1.Controls.Add(Me.Label33)
		Me.GroupBox1.Controls.Add(Me.Label34)
		Me.GroupBox1.Controls.Add(Me.Label35)
		Me.GroupBox1.Controls.Add(Me.Label36)
		Me.GroupBox1.Controls.Add(Me.Label37)
		Me.GroupBox1.Controls.Add(Me.Label40)
		Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox1.Location = New System.Drawing.Point(648, 48)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(96, 376)
		Me.GroupBox1.TabIndex = 76
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "I/O Status"
		'
		'IO_Status_PEL
		'
		Me.IO_Status_PEL.BackColor = System.Drawing.Color.Black
		Me.IO_Status_PEL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_PEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_PEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_PEL.Location = New System.Drawing.Point(56, 28)
		Me.IO_Status_PEL.Name = "IO_Status_PEL"
		Me.IO_Status_PEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_PEL.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_PEL.TabIndex = 12
		Me.IO_Status_PEL.TabStop = False
		'
		'IO_Status_MEL
		'
		Me.IO_Status_MEL.BackColor = System.Drawing.Color.Black
		Me.IO_Status_MEL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_MEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_MEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_MEL.Location = New System.Drawing.Point(56, 55)
		Me.IO_Status_MEL.Name = "IO_Status_MEL"
		Me.IO_Status_MEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_MEL.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_MEL.TabIndex = 11
		Me.IO_Status_MEL.TabStop = False
		'
		'IO_Status_PSD
		'
		Me.IO_Status_PSD.BackColor = System.Drawing.Color.Black
		Me.IO_Status_PSD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_PSD.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_PSD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_PSD.Location = New System.Drawing.Point(56, 83)
		Me.IO_Status_PSD.Name = "IO_Status_PSD"
		Me.IO_Status_PSD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_PSD.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_PSD.TabIndex = 10
		Me.IO_Status_PSD.TabStop = False
		'
		'IO_Status_MSD
		'
		Me.IO_Status_MSD.BackColor = System.Drawing.Color.Black
		Me.IO_Status_MSD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_MSD.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_MSD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_MSD.Location = New System.Drawing.Point(56, 111)
		Me.IO_Status_MSD.Name = "IO_Status_MSD"
		Me.IO_Status_MSD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_MSD.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_MSD.TabIndex = 9
		Me.IO_Status_MSD.TabStop = False
		'
		'IO_Status_ORG
		'
		Me.IO_Status_ORG.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ORG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ORG.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ORG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ORG.Location = New System.Drawing.Point(56, 138)
		Me.IO_Status_ORG.Name = "IO_Status_ORG"
		Me.IO_Status_ORG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ORG.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_ORG.TabIndex = 8
		Me.IO_Status_ORG.TabStop = False
		'
		'IO_Status_EZ
		'
		Me.IO_Status_EZ.BackColor = System.Drawing.Color.Black
		Me.IO_Status_EZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_EZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_EZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_EZ.Location = New System.Drawing.Point(56, 166)
		Me.IO_Status_EZ.Name = "IO_Status_EZ"
		Me.IO_Status_EZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_EZ.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_EZ.TabIndex = 7
		Me.IO_Status_EZ.TabStop = False
		'
		'IO_Status_ALM
		'
		Me.IO_Status_ALM.BackColor = System.Drawing.Color.Black
		Me.IO_Status_ALM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_ALM.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_ALM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_ALM.Location = New System.Drawing.Point(56, 194)
		Me.IO_Status_ALM.Name = "IO_Status_ALM"
		Me.IO_Status_ALM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_ALM.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_ALM.TabIndex = 6
		Me.IO_Status_ALM.TabStop = False
		'
		'IO_Status_SVON
		'
		Me.IO_Status_SVON.BackColor = System.Drawing.Color.Black
		Me.IO_Status_SVON.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_SVON.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_SVON.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_SVON.Location = New System.Drawing.Point(56, 222)
		Me.IO_Status_SVON.Name = "IO_Status_SVON"
		Me.IO_Status_SVON.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_SVON.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_SVON.TabIndex = 5
		Me.IO_Status_SVON.TabStop = False
		'
		'IO_Status_RDY
		'
		Me.IO_Status_RDY.BackColor = System.Drawing.Color.Black
		Me.IO_Status_RDY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_RDY.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_RDY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_RDY.Location = New System.Drawing.Point(56, 249)
		Me.IO_Status_RDY.Name = "IO_Status_RDY"
		Me.IO_Status_RDY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_RDY.Size = New System.Drawing.Size(17, 20)
		Me.IO_Status_RDY.TabIndex = 4
		Me.IO_Status_RDY.TabStop = False
		'
		'IO_Status_INP
		'
		Me.IO_Status_INP.BackColor = System.Drawing.Color.Black
		Me.IO_Status_INP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IO_Status_INP.Cursor = System.Windows.Forms.Cursors.Default
		Me.IO_Status_INP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IO_Status_INP.Location = New System.Drawing.Point(56, 280)
		Me.IO_Status_INP.Name = "IO_Status_INP"
		Me.IO_Status_INP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IO_Status_INP.Size = New System.Drawing.Size(17, 19)
		Me.IO_Status_INP.TabIndex = 2
		Me.IO_Status_INP.TabStop = False
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(16, 28)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(32, 19)
		Me.Label28.TabIndex = 23
		Me.Label28.Text = "+ EL"
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(19, 55)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(32, 20)
		Me.Label29.TabIndex = 22
		Me.Label29.Text = "- EL"
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(16, 83)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(33, 20)
		Me.Label30.TabIndex = 21
		Me.Label30.Text = "+ SD"
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.SystemColors.Control
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(19, 111)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(33, 19)
		Me.Label32.TabIndex = 20
		Me.Label32.Text = "- SD"
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(16, 138)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(33, 20)
		Me.Label33.TabIndex = 19
		Me.Label33.Text = "ORG"
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(26, 166)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(25, 20)
		Me.Label34.TabIndex = 18
		Me.Label34.Text = "EZ"
		'
		'Label35
		'
		Me.Label35.BackColor = System.Drawing.SystemColors.Control
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(14, 194)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(42, 19)
		Me.Label35.TabIndex = 17
		Me.Label35.Text = "ALM"
		'
		'Label36
		'
		Me.Label36.BackColor = System.Drawing.SystemColors.Control
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(9, 222)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(48, 19)
		Me.Label36.TabIndex = 16
		Me.Label36.Text = "SVON"
		'
		'Label37
		'
		Me.Label37.BackColor = System.Drawing.SystemColors.Control
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(16, 249)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(40, 20)
		Me.Label37.TabIndex = 15
		Me.Label37.Text = "RDY"
		'
		'Label40
		'
		Me.Label40.BackColor = System.Drawing.SystemColors.Control
		Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label40.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label40.Location = New System.Drawing.Point(21, 280)
		Me.Label40.Name = "Label40"
		Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label40.Size = New System.Drawing.Size(32, 19)
		Me.Label40.TabIndex = 13
		Me.Label40.Text = "INP"
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 300
		'
		'Config32
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.AutoScroll = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(754, 626)
		Me.ControlBox = False
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Configurate_Card_Label)
		Me.Controls.Add(Me.Next_Card)
		Me.Controls.Add(Me.Frame22)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame13)
		Me.Controls.Add(Me.Frame21)
		Me.Controls.Add(Me.Frame20)
		Me.Controls.Add(Me.Next_Axis)
		Me.Controls.Add(Me.Save_Config)
		Me.Controls.Add(Me.Load_Default)
		Me.Controls.Add(Me.Close_Renamed)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Configurate_Axis_Label)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(260, 0)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Config32"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Configuration"
		Me.Frame22.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame10.ResumeLayout(False)
		Me.Frame12.ResumeLayout(False)
		Me.Frame11.ResumeLayout(False)
		Me.Frame8.ResumeLayout(False)
		Me.Frame9.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame13.ResumeLayout(False)
		Me.Frame16.ResumeLayout(False)
		Me.Frame18.ResumeLayout(False)
		Me.Frame17.ResumeLayout(False)
		Me.Frame15.ResumeLayout(False)
		Me.Frame19.ResumeLayout(False)
		Me.Frame14.ResumeLayout(False)
		Me.Frame21.ResumeLayout(False)
		Me.Frame20.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
