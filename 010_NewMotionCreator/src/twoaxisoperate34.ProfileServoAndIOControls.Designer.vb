Partial Friend Class twoaxisoperate34
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Declared WithEvents so Handles clauses can bind to it. Assigning another control to this
	''' field moves those handlers to the new control, and renaming the field breaks every Handles
	''' clause that names it.
	''' </summary>
	Public WithEvents Vel_T_Curve_1 As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Public WithEvents Vel_S_Curve_2 As System.Windows.Forms.RadioButton
	Public WithEvents Vel_T_Curve_2 As System.Windows.Forms.RadioButton
	Public WithEvents S_Acceleration_2 As System.Windows.Forms.TextBox
	Public WithEvents S_Deceleration_2 As System.Windows.Forms.TextBox
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Next_Axis_1 As System.Windows.Forms.Button
	Public WithEvents Next_Card_1 As System.Windows.Forms.Button
	Public WithEvents Move_Delay_1 As System.Windows.Forms.TextBox
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents Move_Delay_2 As System.Windows.Forms.TextBox
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Public WithEvents Show_Vel_1 As System.Windows.Forms.TextBox
	Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Public WithEvents Show_Vel_2 As System.Windows.Forms.TextBox
	Public WithEvents Start_Velocity_1 As System.Windows.Forms.TextBox
	Public WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents Position1_1 As System.Windows.Forms.TextBox
	Public WithEvents Position1_2 As System.Windows.Forms.TextBox
	Public WithEvents Position2_1 As System.Windows.Forms.TextBox
	Public WithEvents Position2_2 As System.Windows.Forms.TextBox
	Public WithEvents Label40 As System.Windows.Forms.Label
	Public WithEvents Label41 As System.Windows.Forms.Label
	Public WithEvents Button2 As System.Windows.Forms.Button
	Public WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Public WithEvents Label54 As System.Windows.Forms.Label
	Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	''' <summary>
	''' A RadioButton clears the others only among siblings in the same parent container, so these
	''' stay mutually exclusive only while they share one. Moving one into another GroupBox lets two
	''' of them be checked at once.
	''' </summary>
	Public WithEvents grp_SVON_logic_A_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_SVON_logic_A_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_SVON_logic_B_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_SVON_logic_B_0 As System.Windows.Forms.RadioButton
	Public WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	''' <summary>
	''' The same rule applies here: moving either of these repeat-mode buttons into a different
	''' container lets both be checked together.
	''' </summary>
	Public WithEvents Repeat_Mode_ON_11 As System.Windows.Forms.RadioButton
	Public WithEvents Repeat_Mode_OFF_11 As System.Windows.Forms.RadioButton
	Public WithEvents IO_Status_PEL1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_MEL1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_PSD1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_MSD1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ORG1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_EZ1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ALM1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_SVON1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_RDY1 As System.Windows.Forms.PictureBox
	Public WithEvents IO_Status_ERC1 As System.Windows.Forms.PictureBox
End Class
