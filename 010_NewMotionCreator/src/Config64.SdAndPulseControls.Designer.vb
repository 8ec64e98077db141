Partial Friend Class Config64
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents grp_org_logic As System.Windows.Forms.GroupBox
	Public WithEvents grp_org_logic_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_org_logic_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_el_mode As System.Windows.Forms.GroupBox
	Public WithEvents grp_el_mode_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_el_mode_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_sd_enable As System.Windows.Forms.GroupBox
	Public WithEvents grp_sd_enable_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_sd_enable_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_sd_logic As System.Windows.Forms.GroupBox
	Public WithEvents grp_sd_logic_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_sd_logic_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_sd_latch As System.Windows.Forms.GroupBox
	Public WithEvents grp_sd_latch_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_sd_latch_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_sd_mode As System.Windows.Forms.GroupBox
	Public WithEvents grp_sd_mode_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_sd_mode_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_output_mode As System.Windows.Forms.GroupBox
	Public WithEvents grp_Pulse_output_mode_5 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_output_mode_4 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_output_mode_3 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_output_mode_2 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_output_mode_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_output_mode_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_input_source As System.Windows.Forms.GroupBox
	Public WithEvents txt_move_ratio As System.Windows.Forms.TextBox
	Public WithEvents grp_Pulse_input_source_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_input_source_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_input_logic As System.Windows.Forms.GroupBox
	Public WithEvents grp_Pulse_input_mode As System.Windows.Forms.GroupBox
	Public WithEvents grp_Pulse_input_mode_3 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_input_mode_2 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_input_mode_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_Pulse_input_mode_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_chk_int_factor As System.Windows.Forms.GroupBox
	Public WithEvents grp_chk_int_factor_0 As System.Windows.Forms.CheckBox
#End Region
End Class
