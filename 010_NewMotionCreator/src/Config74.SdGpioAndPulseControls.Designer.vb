Partial Class Config74
    Inherits System.Windows.Forms.Form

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
    Public WithEvents Frame14 As System.Windows.Forms.GroupBox
    Public WithEvents grp_PLS_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_PLS_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode As System.Windows.Forms.GroupBox
    Public WithEvents grp_PLS_Iptmode_3 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_2 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Feedback_Src As System.Windows.Forms.GroupBox
    Public WithEvents txt_move_ratio As System.Windows.Forms.TextBox
    Public WithEvents grp_Feedback_Src_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Feedback_Src_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents grp_PLS_outmode As System.Windows.Forms.GroupBox
    Public WithEvents grp_PLS_outmode_7 As System.Windows.Forms.RadioButton
End Class
