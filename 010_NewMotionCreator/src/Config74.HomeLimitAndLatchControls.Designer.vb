Partial Class Config74
	Inherits System.Windows.Forms.Form
#Region "Windows Form 設計工具產生的程式碼 "

	Public WithEvents grp_alm_logic_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_alm_logic_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3_4 As System.Windows.Forms.GroupBox
    Public WithEvents grp_EZ_logic As System.Windows.Forms.GroupBox
	Public WithEvents grp_EZ_logic_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_EZ_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame3_3 As System.Windows.Forms.GroupBox
    Public WithEvents grp_org_logic As System.Windows.Forms.GroupBox
	Public WithEvents grp_org_logic_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_org_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame3_2 As System.Windows.Forms.GroupBox
    Public WithEvents grp_Hardware_EL_Mode As System.Windows.Forms.GroupBox
	Public WithEvents set_Hardware_Limit_mode_1 As System.Windows.Forms.RadioButton
	Public WithEvents set_Hardware_Limit_mode_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_el_enable As System.Windows.Forms.GroupBox
	Public WithEvents grp_set_Soft_Limit_mode As System.Windows.Forms.GroupBox
	Public WithEvents set_Soft_Limit_mode_2 As System.Windows.Forms.RadioButton
	Public WithEvents set_Soft_Limit_mode_1 As System.Windows.Forms.RadioButton
	Public WithEvents set_Soft_Limit_mode_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_el_enable_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_el_enable_0 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents set_soft_NEG_Limit As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents set_soft_PLUS_Limit As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents grp_LIMIT_Logic As System.Windows.Forms.GroupBox
	Public WithEvents grp_LIMIT_Logic_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_LIMIT_Logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents grp_ltc_src As System.Windows.Forms.GroupBox
	Public WithEvents grp_ltc_src_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_ltc_src_1 As System.Windows.Forms.RadioButton
	Public WithEvents grp_ltc_logic As System.Windows.Forms.GroupBox
	Public WithEvents grp_ltc_logic_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_ltc_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents grp_pcs_logic As System.Windows.Forms.GroupBox
	Public WithEvents grp_pcs_logic_0 As System.Windows.Forms.RadioButton
	Public WithEvents grp_pcs_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Public WithEvents grp_sd_enable As System.Windows.Forms.GroupBox
#End Region 
End Class
