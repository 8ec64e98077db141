Partial Class Config54
    Inherits System.Windows.Forms.Form

    Public WithEvents grp_ltc_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ltc_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents grp_pcs_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_pcs_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_pcs_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Public WithEvents grp_sd_enable As System.Windows.Forms.GroupBox
    Public WithEvents grp_sd_enable_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_sd_enable_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_sd_latch As System.Windows.Forms.GroupBox
    Public WithEvents grp_sd_latch_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_sd_latch_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_sd_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_sd_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_sd_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_sd_mode As System.Windows.Forms.GroupBox
    Public WithEvents grp_sd_mode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_sd_mode_0 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents grp_gpio_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_gpio_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_pin23_Select As System.Windows.Forms.GroupBox
    Public WithEvents Set_gpio_input_5 As System.Windows.Forms.RadioButton
    Public WithEvents Set_gpio_input_4 As System.Windows.Forms.RadioButton
    Public WithEvents Set_gpio_input_3 As System.Windows.Forms.RadioButton
    Public WithEvents Set_gpio_input_2 As System.Windows.Forms.RadioButton
    Public WithEvents Set_gpio_input_1 As System.Windows.Forms.RadioButton
    Public WithEvents Set_gpio_input_0 As System.Windows.Forms.RadioButton
    Friend WithEvents INT_Config As System.Windows.Forms.TabPage
    Public WithEvents grp_chk_int_factor As System.Windows.Forms.GroupBox
    Public WithEvents grp_chk_int_factor_0 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_1 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_2 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_3 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_4 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_5 As System.Windows.Forms.CheckBox
End Class
