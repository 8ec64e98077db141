Partial Friend Class Config02
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents grp_LIMIT_Logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_LIMIT_Logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_LIMIT_Logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode As System.Windows.Forms.GroupBox
    Public WithEvents grp_PLS_outmode_5 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_4 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_3 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_2 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Feedback_Src As System.Windows.Forms.GroupBox
    Public WithEvents txt_move_ratio As System.Windows.Forms.TextBox
    Public WithEvents grp_Feedback_Src_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_Feedback_Src_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_PLS_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode As System.Windows.Forms.GroupBox
    Public WithEvents grp_PLS_Iptmode_3 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_2 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_Iptmode_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_chk_int_factor As System.Windows.Forms.GroupBox
    Public WithEvents grp_chk_int_factor_0 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_1 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_2 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_3 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_4 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_5 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_6 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_7 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_8 As System.Windows.Forms.CheckBox
    Public WithEvents grp_chk_int_factor_9 As System.Windows.Forms.CheckBox
#End Region
End Class
