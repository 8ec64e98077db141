Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Friend Class fouraxisoperate58
    Inherits System.Windows.Forms.Form

#Region "Designer Code"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        'Label95
        '
        Me.Label95.Name = "Label95"
        Me.Label95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label95.Size = New System.Drawing.Size(64, 20)
        Me.Label95.TabIndex = 94
        Me.Label95.Text = "Position2"
        '
        'cbo_Operation_Mode_4
        '
        Me.cbo_Operation_Mode_4.BackColor = System.Drawing.SystemColors.Window
        Me.cbo_Operation_Mode_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbo_Operation_Mode_4.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbo_Operation_Mode_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbo_Operation_Mode_4.Items.AddRange(New Object() {"Absolute", "Relative"})
        Me.cbo_Operation_Mode_4.Location = New System.Drawing.Point(16, 16)
        Me.cbo_Operation_Mode_4.Name = "cbo_Operation_Mode_4"
        Me.cbo_Operation_Mode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbo_Operation_Mode_4.Size = New System.Drawing.Size(104, 20)
        Me.cbo_Operation_Mode_4.TabIndex = 12
        '
        'Distance4
        '
        Me.Distance4.AcceptsReturn = True
        Me.Distance4.AutoSize = False
        Me.Distance4.BackColor = System.Drawing.SystemColors.Window
        Me.Distance4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Distance4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Distance4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Distance4.Location = New System.Drawing.Point(176, 16)
        Me.Distance4.MaxLength = 0
        Me.Distance4.Name = "Distance4"
        Me.Distance4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Distance4.Size = New System.Drawing.Size(64, 16)
        Me.Distance4.TabIndex = 11
        Me.Distance4.Text = "100000"
        Me.Distance4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label96.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(120, 16)
        Me.Label96.Name = "Label96"
        Me.Label96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label96.Size = New System.Drawing.Size(65, 19)
        Me.Label96.TabIndex = 13
        Me.Label96.Text = "Distance"
        '
        'T_Deceleration_4
        '
        Me.T_Deceleration_4.AcceptsReturn = True
        Me.T_Deceleration_4.AutoSize = False
        Me.T_Deceleration_4.BackColor = System.Drawing.SystemColors.Window
        Me.T_Deceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Deceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.T_Deceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Deceleration_4.Location = New System.Drawing.Point(312, 16)
        Me.T_Deceleration_4.MaxLength = 0
        Me.T_Deceleration_4.Name = "T_Deceleration_4"
        Me.T_Deceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Deceleration_4.Size = New System.Drawing.Size(48, 16)
        Me.T_Deceleration_4.TabIndex = 9
        Me.T_Deceleration_4.Text = "0.1"
        Me.T_Deceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'T_Acceleration_4
        '
        Me.T_Acceleration_4.AcceptsReturn = True
        Me.T_Acceleration_4.AutoSize = False
        Me.T_Acceleration_4.BackColor = System.Drawing.SystemColors.Window
        Me.T_Acceleration_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T_Acceleration_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.T_Acceleration_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T_Acceleration_4.Location = New System.Drawing.Point(216, 16)
        Me.T_Acceleration_4.MaxLength = 0
        Me.T_Acceleration_4.Name = "T_Acceleration_4"
        Me.T_Acceleration_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T_Acceleration_4.Size = New System.Drawing.Size(48, 16)
        Me.T_Acceleration_4.TabIndex = 8
        Me.T_Acceleration_4.Text = "0.1"
        Me.T_Acceleration_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Maximum_Velocity_4
        '
        Me.Maximum_Velocity_4.AcceptsReturn = True
        Me.Maximum_Velocity_4.AutoSize = False
        Me.Maximum_Velocity_4.BackColor = System.Drawing.SystemColors.Window
        Me.Maximum_Velocity_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Maximum_Velocity_4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Maximum_Velocity_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Maximum_Velocity_4.Location = New System.Drawing.Point(108, 32)
        Me.Maximum_Velocity_4.MaxLength = 0
        Me.Maximum_Velocity_4.Name = "Maximum_Velocity_4"
        Me.Maximum_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Maximum_Velocity_4.Size = New System.Drawing.Size(60, 16)
        Me.Maximum_Velocity_4.TabIndex = 7
        Me.Maximum_Velocity_4.Text = "1000000"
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
        Me.Start_Velocity_4.Location = New System.Drawing.Point(108, 16)
        Me.Start_Velocity_4.MaxLength = 0
        Me.Start_Velocity_4.Name = "Start_Velocity_4"
        Me.Start_Velocity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Start_Velocity_4.Size = New System.Drawing.Size(60, 16)
        Me.Start_Velocity_4.TabIndex = 6
        Me.Start_Velocity_4.Text = "100"
        Me.Start_Velocity_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.SystemColors.Control
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label97.Location = New System.Drawing.Point(264, 16)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(48, 20)
        Me.Label97.TabIndex = 27
        Me.Label97.Text = "Tdec(s)"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.SystemColors.Control
        Me.Label98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label98.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label98.Location = New System.Drawing.Point(168, 16)
        Me.Label98.Name = "Label98"
        Me.Label98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label98.Size = New System.Drawing.Size(48, 19)
        Me.Label98.TabIndex = 26
        Me.Label98.Text = "Tacc(s)"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.SystemColors.Control
        Me.Label99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label99.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label99.Location = New System.Drawing.Point(8, 32)
        Me.Label99.Name = "Label99"
        Me.Label99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label99.Size = New System.Drawing.Size(152, 20)
        Me.Label99.TabIndex = 25
        Me.Label99.Text = "Max  Velocity(pps)"
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.SystemColors.Control
        Me.Label100.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label100.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label100.Location = New System.Drawing.Point(8, 16)
        Me.Label100.Name = "Label100"
        Me.Label100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label100.Size = New System.Drawing.Size(112, 19)
        Me.Label100.TabIndex = 24
        Me.Label100.Text = "Start Velocity(pps)"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(648, 480)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(104, 24)
        Me.Button3.TabIndex = 111
        Me.Button3.Text = "Axis2 Reset"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Location = New System.Drawing.Point(648, 512)
        Me.Button4.Name = "Button4"
        Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button4.Size = New System.Drawing.Size(104, 24)
        Me.Button4.TabIndex = 112
        Me.Button4.Text = "Axis3 Reset"
        '
        'fouraxisoperate58
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(754, 626)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame12)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnClearPlots)
        Me.Controls.Add(Me.Close_Renamed)
        Me.Controls.Add(Me.Save_Config)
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
        Me.Name = "fouraxisoperate58"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "8158 Four-Axis Operation"
        Me.Frame3.ResumeLayout(False)
        CType(Me.DChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.DBoolean8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me._Frame5_1.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        CType(Me.DBoolean5, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Frame5_0.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        CType(Me.DBoolean9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        CType(Me.DBoolean10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
