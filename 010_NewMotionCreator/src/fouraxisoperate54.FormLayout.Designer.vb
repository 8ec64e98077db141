Partial Class fouraxisoperate54
	Inherits System.Windows.Forms.Form
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
		Label94.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label94.ForeColor = System.Drawing.SystemColors.ControlText
		Label94.Location = New System.Drawing.Point(2, 40)
		Label94.Name = "Label94"
		Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label94.Size = New System.Drawing.Size(64, 20)
		Label94.TabIndex = 95
		Label94.Text = "Position1"
		Label95.BackColor = System.Drawing.SystemColors.Control
		Label95.Cursor = System.Windows.Forms.Cursors.Default
		Label95.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label95.ForeColor = System.Drawing.SystemColors.ControlText
		Label95.Location = New System.Drawing.Point(120, 40)
		Label95.Name = "Label95"
		Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label95.Size = New System.Drawing.Size(64, 20)
		Label95.TabIndex = 94
		Label95.Text = "Position2"
		cbo_Operation_Mode_4.BackColor = System.Drawing.SystemColors.Window
		cbo_Operation_Mode_4.Cursor = System.Windows.Forms.Cursors.Default
		cbo_Operation_Mode_4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cbo_Operation_Mode_4.ForeColor = System.Drawing.SystemColors.WindowText
		cbo_Operation_Mode_4.Items.AddRange(New Object(){"Absolute", "Relative"})
		cbo_Operation_Mode_4.Location = New System.Drawing.Point(16, 16)
		cbo_Operation_Mode_4.Name = "cbo_Operation_Mode_4"
		cbo_Operation_Mode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		cbo_Operation_Mode_4.Size = New System.Drawing.Size(104, 20)
		cbo_Operation_Mode_4.TabIndex = 12
		Distance4.AcceptsReturn = True
		Distance4.AutoSize = False
		Distance4.BackColor = System.Drawing.SystemColors.Window
		Distance4.Cursor = System.Windows.Forms.Cursors.IBeam
		Distance4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Distance4.ForeColor = System.Drawing.SystemColors.WindowText
		Distance4.Location = New System.Drawing.Point(176, 16)
		Distance4.MaxLength = 0
		Distance4.Name = "Distance4"
		Distance4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Distance4.Size = New System.Drawing.Size(64, 16)
		Distance4.TabIndex = 11
		Distance4.Text = "100000"
		Distance4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Label96.BackColor = System.Drawing.SystemColors.Control
		Label96.Cursor = System.Windows.Forms.Cursors.Default
		Label96.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label96.ForeColor = System.Drawing.SystemColors.ControlText
		Label96.Location = New System.Drawing.Point(120, 16)
		Label96.Name = "Label96"
		Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label96.Size = New System.Drawing.Size(65, 19)
		Label96.TabIndex = 13
		Label96.Text = "Distance"
		T_Deceleration_4.AcceptsReturn = True
		T_Deceleration_4.AutoSize = False
		T_Deceleration_4.BackColor = System.Drawing.SystemColors.Window
		T_Deceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
		T_Deceleration_4.Font = New System.Drawing.Font("Arial", 9!)
		T_Deceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
		T_Deceleration_4.Location = New System.Drawing.Point(312, 16)
		T_Deceleration_4.MaxLength = 0
		T_Deceleration_4.Name = "T_Deceleration_4"
		T_Deceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		T_Deceleration_4.Size = New System.Drawing.Size(48, 16)
		T_Deceleration_4.TabIndex = 9
		T_Deceleration_4.Text = "0.1"
		T_Deceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		T_Acceleration_4.AcceptsReturn = True
		T_Acceleration_4.AutoSize = False
		T_Acceleration_4.BackColor = System.Drawing.SystemColors.Window
		T_Acceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
		T_Acceleration_4.Font = New System.Drawing.Font("Arial", 9!)
		T_Acceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
		T_Acceleration_4.Location = New System.Drawing.Point(216, 16)
		T_Acceleration_4.MaxLength = 0
		T_Acceleration_4.Name = "T_Acceleration_4"
		T_Acceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		T_Acceleration_4.Size = New System.Drawing.Size(48, 16)
		T_Acceleration_4.TabIndex = 8
		T_Acceleration_4.Text = "0.1"
		T_Acceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Maximum_Velocity_4.AcceptsReturn = True
		Maximum_Velocity_4.AutoSize = False
		Maximum_Velocity_4.BackColor = System.Drawing.SystemColors.Window
		Maximum_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Maximum_Velocity_4.Font = New System.Drawing.Font("Arial", 9!)
		Maximum_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
		Maximum_Velocity_4.Location = New System.Drawing.Point(108, 32)
		Maximum_Velocity_4.MaxLength = 0
		Maximum_Velocity_4.Name = "Maximum_Velocity_4"
		Maximum_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Maximum_Velocity_4.Size = New System.Drawing.Size(60, 16)
		Maximum_Velocity_4.TabIndex = 7
		Maximum_Velocity_4.Text = "1000000"
		Maximum_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Start_Velocity_4.AcceptsReturn = True
		Start_Velocity_4.AutoSize = False
		Start_Velocity_4.BackColor = System.Drawing.SystemColors.Window
		Start_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Start_Velocity_4.Font = New System.Drawing.Font("Arial", 9!)
		Start_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
		Start_Velocity_4.Location = New System.Drawing.Point(108, 16)
		Start_Velocity_4.MaxLength = 0
		Start_Velocity_4.Name = "Start_Velocity_4"
		Start_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Start_Velocity_4.Size = New System.Drawing.Size(60, 16)
		Start_Velocity_4.TabIndex = 6
		Start_Velocity_4.Text = "100"
		Start_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Label97.BackColor = System.Drawing.SystemColors.Control
		Label97.Cursor = System.Windows.Forms.Cursors.Default
		Label97.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label97.ForeColor = System.Drawing.SystemColors.ControlText
		Label97.Location = New System.Drawing.Point(264, 16)
		Label97.Name = "Label97"
		Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label97.Size = New System.Drawing.Size(48, 20)
		Label97.TabIndex = 27
		Label97.Text = "Tdec(s)"
		Label98.BackColor = System.Drawing.SystemColors.Control
		Label98.Cursor = System.Windows.Forms.Cursors.Default
		Label98.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label98.ForeColor = System.Drawing.SystemColors.ControlText
		Label98.Location = New System.Drawing.Point(168, 16)
		Label98.Name = "Label98"
		Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label98.Size = New System.Drawing.Size(48, 19)
		Label98.TabIndex = 26
		Label98.Text = "Tacc(s)"
		Label99.BackColor = System.Drawing.SystemColors.Control
		Label99.Cursor = System.Windows.Forms.Cursors.Default
		Label99.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label99.ForeColor = System.Drawing.SystemColors.ControlText
		Label99.Location = New System.Drawing.Point(8, 32)
		Label99.Name = "Label99"
		Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label99.Size = New System.Drawing.Size(152, 20)
		Label99.TabIndex = 25
		Label99.Text = "Max  Velocity(pps)"
		Label100.BackColor = System.Drawing.SystemColors.Control
		Label100.Cursor = System.Windows.Forms.Cursors.Default
		Label100.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label100.ForeColor = System.Drawing.SystemColors.ControlText
		Label100.Location = New System.Drawing.Point(8, 16)
		Label100.Name = "Label100"
		Label100.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label100.Size = New System.Drawing.Size(112, 19)
		Label100.TabIndex = 24
		Label100.Text = "Start Velocity(pps)"
		Timer1.Enabled = True
		Button4.BackColor = System.Drawing.SystemColors.Control
		Button4.Cursor = System.Windows.Forms.Cursors.Default
		Button4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Button4.ForeColor = System.Drawing.SystemColors.ControlText
		Button4.Location = New System.Drawing.Point(645, 513)
		Button4.Name = "Button4"
		Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Button4.Size = New System.Drawing.Size(104, 24)
		Button4.TabIndex = 126
		Button4.Text = "Axis3 Reset"
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.AutoScroll = True
		Me.ClientSize = New System.Drawing.Size(754, 626)
		Me.ControlBox = False
		Me.Controls.Add(Frame10)
		Me.Controls.Add(Button3)
		Me.Controls.Add(Close_Renamed)
		Me.Controls.Add(Button1)
		Me.Controls.Add(Button2)
		Me.Controls.Add(btnClearPlots)
		Me.Controls.Add(DBoolean3)
		Me.Controls.Add(Save_Config)
		Me.Controls.Add(Frame8)
		Me.Controls.Add(Frame12)
		Me.Controls.Add(Button4)
		Me.Controls.Add(Frame6)
		Me.Controls.Add(Frame3)
		Me.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(260, 0)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "fouraxisoperate54"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "8154 Four-Axis Operation"
		Frame6.ResumeLayout(False)
		CType(Me.DBoolean5,System.ComponentModel.ISupportInitialize).EndInit
		_Frame5_0.ResumeLayout(False)
		GroupBox5.ResumeLayout(False)
		GroupBox1.ResumeLayout(False)
		Frame11.ResumeLayout(False)
		Frame3.ResumeLayout(False)
		CType(Me.DChart1,System.ComponentModel.ISupportInitialize).EndInit
		Frame5.ResumeLayout(False)
		Frame4.ResumeLayout(False)
		Frame9.ResumeLayout(False)
		Frame2.ResumeLayout(False)
		Frame10.ResumeLayout(False)
		CType(Me.DBoolean9,System.ComponentModel.ISupportInitialize).EndInit
		GroupBox8.ResumeLayout(False)
		GroupBox9.ResumeLayout(False)
		GroupBox10.ResumeLayout(False)
		GroupBox11.ResumeLayout(False)
		Frame8.ResumeLayout(False)
		Frame1.ResumeLayout(False)
		CType(Me.DBoolean8,System.ComponentModel.ISupportInitialize).EndInit
		GroupBox6.ResumeLayout(False)
		GroupBox2.ResumeLayout(False)
		_Frame5_1.ResumeLayout(False)
		Frame12.ResumeLayout(False)
		CType(Me.DBoolean10,System.ComponentModel.ISupportInitialize).EndInit
		GroupBox13.ResumeLayout(False)
		GroupBox14.ResumeLayout(False)
		GroupBox15.ResumeLayout(False)
		GroupBox16.ResumeLayout(False)
		Me.ResumeLayout(False)
		
	End Sub
End Class
