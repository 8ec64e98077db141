Option Strict Off
Option Explicit On
Imports System
Partial Friend Class fouraxisoperate34
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
		Start_Velocity_4.BackColor = System.Drawing.SystemColors.Window
		Start_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Start_Velocity_4.Font = New System.Drawing.Font("Arial", 9.0!)
		Start_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
		Start_Velocity_4.Location = New System.Drawing.Point(112, 16)
		Start_Velocity_4.MaxLength = 0
		Start_Velocity_4.Name = "Start_Velocity_4"
		Start_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Start_Velocity_4.Size = New System.Drawing.Size(64, 16)
		Start_Velocity_4.TabIndex = 34
		Start_Velocity_4.Text = "100"
		Start_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Maximum_Velocity_4.AcceptsReturn = True
		Maximum_Velocity_4.AutoSize = False
		Maximum_Velocity_4.BackColor = System.Drawing.SystemColors.Window
		Maximum_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Maximum_Velocity_4.Font = New System.Drawing.Font("Arial", 9.0!)
		Maximum_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
		Maximum_Velocity_4.Location = New System.Drawing.Point(112, 32)
		Maximum_Velocity_4.MaxLength = 0
		Maximum_Velocity_4.Name = "Maximum_Velocity_4"
		Maximum_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Maximum_Velocity_4.Size = New System.Drawing.Size(64, 16)
		Maximum_Velocity_4.TabIndex = 33
		Maximum_Velocity_4.Text = "1000"
		Maximum_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		T_Acceleration_4.AcceptsReturn = True
		T_Acceleration_4.AutoSize = False
		T_Acceleration_4.BackColor = System.Drawing.SystemColors.Window
		T_Acceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        T_Acceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
		T_Acceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
		T_Acceleration_4.Location = New System.Drawing.Point(224, 16)
		T_Acceleration_4.MaxLength = 0
		T_Acceleration_4.Name = "T_Acceleration_4"
		T_Acceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		T_Acceleration_4.Size = New System.Drawing.Size(40, 16)
		T_Acceleration_4.TabIndex = 32
		T_Acceleration_4.Text = "0.1"
		T_Acceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		T_Deceleration_4.AcceptsReturn = True
		T_Deceleration_4.AutoSize = False
		T_Deceleration_4.BackColor = System.Drawing.SystemColors.Window
		T_Deceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        T_Deceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
		T_Deceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
		T_Deceleration_4.Location = New System.Drawing.Point(312, 16)
		T_Deceleration_4.MaxLength = 0
		T_Deceleration_4.Name = "T_Deceleration_4"
		T_Deceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		T_Deceleration_4.Size = New System.Drawing.Size(40, 16)
		T_Deceleration_4.TabIndex = 31
		T_Deceleration_4.Text = "0.1"
		T_Deceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Label87.BackColor = System.Drawing.SystemColors.Control
		Label87.Cursor = System.Windows.Forms.Cursors.Default
        Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label87.ForeColor = System.Drawing.SystemColors.ControlText
		Label87.Location = New System.Drawing.Point(8, 16)
		Label87.Name = "Label87"
		Label87.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label87.Size = New System.Drawing.Size(120, 19)
		Label87.TabIndex = 56
		Label87.Text = "Start Velocity(pps) :"
		Label88.BackColor = System.Drawing.SystemColors.Control
		Label88.Cursor = System.Windows.Forms.Cursors.Default
        Label88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label88.ForeColor = System.Drawing.SystemColors.ControlText
		Label88.Location = New System.Drawing.Point(8, 32)
		Label88.Name = "Label88"
		Label88.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label88.Size = New System.Drawing.Size(112, 20)
		Label88.TabIndex = 55
		Label88.Text = "Max Velocity(pps) :"
		Label89.BackColor = System.Drawing.SystemColors.Control
		Label89.Cursor = System.Windows.Forms.Cursors.Default
        Label89.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label89.ForeColor = System.Drawing.SystemColors.ControlText
		Label89.Location = New System.Drawing.Point(176, 16)
		Label89.Name = "Label89"
		Label89.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label89.Size = New System.Drawing.Size(56, 19)
		Label89.TabIndex = 54
		Label89.Text = "Tacc(s)"
		Label90.BackColor = System.Drawing.SystemColors.Control
		Label90.Cursor = System.Windows.Forms.Cursors.Default
        Label90.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label90.ForeColor = System.Drawing.SystemColors.ControlText
		Label90.Location = New System.Drawing.Point(264, 16)
		Label90.Name = "Label90"
		Label90.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label90.Size = New System.Drawing.Size(64, 20)
		Label90.TabIndex = 53
		Label90.Text = "Tdec(s)"
		GroupBox14.BackColor = System.Drawing.SystemColors.Control
		GroupBox14.Controls.Add(grp_SVON_logic_D_1)
		GroupBox14.Controls.Add(grp_SVON_logic_D_0)
        GroupBox14.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		GroupBox14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		GroupBox14.Location = New System.Drawing.Point(184, 112)
		GroupBox14.Name = "GroupBox14"
		GroupBox14.RightToLeft = System.Windows.Forms.RightToLeft.No
		GroupBox14.Size = New System.Drawing.Size(104, 40)
		GroupBox14.TabIndex = 111
		GroupBox14.TabStop = False
		GroupBox14.Text = "Servo On"
		grp_SVON_logic_D_1.BackColor = System.Drawing.SystemColors.Control
		grp_SVON_logic_D_1.Checked = True
		grp_SVON_logic_D_1.Cursor = System.Windows.Forms.Cursors.Default
        grp_SVON_logic_D_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grp_SVON_logic_D_1.ForeColor = System.Drawing.SystemColors.ControlText
		grp_SVON_logic_D_1.Location = New System.Drawing.Point(56, 16)
		grp_SVON_logic_D_1.Name = "grp_SVON_logic_D_1"
		grp_SVON_logic_D_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		grp_SVON_logic_D_1.Size = New System.Drawing.Size(48, 15)
		grp_SVON_logic_D_1.TabIndex = 38
		grp_SVON_logic_D_1.TabStop = True
		grp_SVON_logic_D_1.Text = "Low"
		grp_SVON_logic_D_0.BackColor = System.Drawing.SystemColors.Control
		grp_SVON_logic_D_0.Cursor = System.Windows.Forms.Cursors.Default
        grp_SVON_logic_D_0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grp_SVON_logic_D_0.ForeColor = System.Drawing.SystemColors.ControlText
		grp_SVON_logic_D_0.Location = New System.Drawing.Point(8, 16)
		grp_SVON_logic_D_0.Name = "grp_SVON_logic_D_0"
		grp_SVON_logic_D_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		grp_SVON_logic_D_0.Size = New System.Drawing.Size(56, 15)
		grp_SVON_logic_D_0.TabIndex = 37
		grp_SVON_logic_D_0.TabStop = True
		grp_SVON_logic_D_0.Text = "High"
		GroupBox15.BackColor = System.Drawing.SystemColors.Control
		GroupBox15.Controls.Add(Repeat_Mode_ON_4)
		GroupBox15.Controls.Add(Repeat_Mode_OFF_4)
        GroupBox15.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		GroupBox15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		GroupBox15.Location = New System.Drawing.Point(8, 112)
		GroupBox15.Name = "GroupBox15"
		GroupBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
		GroupBox15.Size = New System.Drawing.Size(96, 40)
		GroupBox15.TabIndex = 36
		GroupBox15.TabStop = False
		GroupBox15.Text = "Repeat Mode"
		Repeat_Mode_ON_4.BackColor = System.Drawing.SystemColors.Control
		Repeat_Mode_ON_4.Checked = True
		Repeat_Mode_ON_4.Cursor = System.Windows.Forms.Cursors.Default
        Repeat_Mode_ON_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Repeat_Mode_ON_4.ForeColor = System.Drawing.SystemColors.ControlText
		Repeat_Mode_ON_4.Location = New System.Drawing.Point(48, 16)
		Repeat_Mode_ON_4.Name = "Repeat_Mode_ON_4"
		Repeat_Mode_ON_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Repeat_Mode_ON_4.Size = New System.Drawing.Size(48, 15)
		Repeat_Mode_ON_4.TabIndex = 38
		Repeat_Mode_ON_4.TabStop = True
		Repeat_Mode_ON_4.Text = "ON"
		Repeat_Mode_OFF_4.BackColor = System.Drawing.SystemColors.Control
		Repeat_Mode_OFF_4.Cursor = System.Windows.Forms.Cursors.Default
        Repeat_Mode_OFF_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Repeat_Mode_OFF_4.ForeColor = System.Drawing.SystemColors.ControlText
		Repeat_Mode_OFF_4.Location = New System.Drawing.Point(8, 16)
		Repeat_Mode_OFF_4.Name = "Repeat_Mode_OFF_4"
		Repeat_Mode_OFF_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Repeat_Mode_OFF_4.Size = New System.Drawing.Size(40, 15)
		Repeat_Mode_OFF_4.TabIndex = 37
		Repeat_Mode_OFF_4.TabStop = True
		Repeat_Mode_OFF_4.Text = "Off"
		GroupBox16.BackColor = System.Drawing.SystemColors.Control
		GroupBox16.Controls.Add(Vel_S_Curve_4)
		GroupBox16.Controls.Add(Vel_T_Curve_4)
        GroupBox16.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		GroupBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		GroupBox16.Location = New System.Drawing.Point(104, 112)
		GroupBox16.Name = "GroupBox16"
		GroupBox16.RightToLeft = System.Windows.Forms.RightToLeft.No
		GroupBox16.Size = New System.Drawing.Size(80, 40)
		GroupBox16.TabIndex = 94
		GroupBox16.TabStop = False
		GroupBox16.Text = "Vel. Profile"
		Vel_S_Curve_4.BackColor = System.Drawing.SystemColors.Control
		Vel_S_Curve_4.Checked = True
		Vel_S_Curve_4.Cursor = System.Windows.Forms.Cursors.Default
        Vel_S_Curve_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Vel_S_Curve_4.ForeColor = System.Drawing.SystemColors.ControlText
		Vel_S_Curve_4.Location = New System.Drawing.Point(40, 16)
		Vel_S_Curve_4.Name = "Vel_S_Curve_4"
		Vel_S_Curve_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Vel_S_Curve_4.Size = New System.Drawing.Size(32, 15)
		Vel_S_Curve_4.TabIndex = 38
		Vel_S_Curve_4.TabStop = True
		Vel_S_Curve_4.Text = "S"
		Vel_T_Curve_4.BackColor = System.Drawing.SystemColors.Control
		Vel_T_Curve_4.Cursor = System.Windows.Forms.Cursors.Default
        Vel_T_Curve_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Vel_T_Curve_4.ForeColor = System.Drawing.SystemColors.ControlText
		Vel_T_Curve_4.Location = New System.Drawing.Point(8, 16)
		Vel_T_Curve_4.Name = "Vel_T_Curve_4"
		Vel_T_Curve_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Vel_T_Curve_4.Size = New System.Drawing.Size(40, 15)
		Vel_T_Curve_4.TabIndex = 37
		Vel_T_Curve_4.TabStop = True
		Vel_T_Curve_4.Text = "T"
		Button3.BackColor = System.Drawing.SystemColors.Control
		Button3.Cursor = System.Windows.Forms.Cursors.Default
        Button3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Button3.ForeColor = System.Drawing.SystemColors.ControlText
		Button3.Location = New System.Drawing.Point(648, 480)
		Button3.Name = "Button3"
		Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Button3.Size = New System.Drawing.Size(96, 24)
		Button3.TabIndex = 111
		Button3.Text = "Axis2 Reset"
		Button4.BackColor = System.Drawing.SystemColors.Control
		Button4.Cursor = System.Windows.Forms.Cursors.Default
        Button4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Button4.ForeColor = System.Drawing.SystemColors.ControlText
		Button4.Location = New System.Drawing.Point(648, 520)
		Button4.Name = "Button4"
		Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Button4.Size = New System.Drawing.Size(96, 24)
		Button4.TabIndex = 112
		Button4.Text = "Axis3 Reset"
        AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		AutoScroll = True
		BackColor = System.Drawing.SystemColors.Control
		ClientSize = New System.Drawing.Size(754, 626)
		ControlBox = False
		Controls.Add(Button4)
		Controls.Add(Button3)
		Controls.Add(Frame12)
		Controls.Add(Frame10)
		Controls.Add(Button1)
		Controls.Add(Button2)
		Controls.Add(btnClearPlots)
		Controls.Add(Close_Renamed)
		Controls.Add(Save_Config)
		Controls.Add(Frame3)
		Controls.Add(Frame8)
		Controls.Add(Frame6)
		Controls.Add(DBoolean2)
		Controls.Add(DBoolean3)
		Cursor = System.Windows.Forms.Cursors.Default
        Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Location = New System.Drawing.Point(260, 0)
		MaximizeBox = False
		MinimizeBox = False
		Name = "fouraxisoperate34"
		RightToLeft = System.Windows.Forms.RightToLeft.No
		StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Text = "8134 Two-Axis Operation"
		Frame3.ResumeLayout(False)
		Frame22.ResumeLayout(False)
		Frame20.ResumeLayout(False)
		CType(DChart1, System.ComponentModel.ISupportInitialize).EndInit()
		Frame9.ResumeLayout(False)
		Frame2.ResumeLayout(False)
		Frame8.ResumeLayout(False)
		Frame1.ResumeLayout(False)
		GroupBox6.ResumeLayout(False)
		_Frame5_1.ResumeLayout(False)
		GroupBox2.ResumeLayout(False)
		Frame6.ResumeLayout(False)
		GroupBox5.ResumeLayout(False)
		GroupBox1.ResumeLayout(False)
		Frame11.ResumeLayout(False)
		GroupBox7.ResumeLayout(False)
		Frame10.ResumeLayout(False)
		GroupBox9.ResumeLayout(False)
		GroupBox10.ResumeLayout(False)
		GroupBox11.ResumeLayout(False)
		GroupBox12.ResumeLayout(False)
		Frame12.ResumeLayout(False)
		GroupBox13.ResumeLayout(False)
		GroupBox14.ResumeLayout(False)
		GroupBox15.ResumeLayout(False)
		GroupBox16.ResumeLayout(False)
		ResumeLayout(False)
	End Sub
#End Region 
End Class
