Partial Friend Class Config74
    Inherits System.Windows.Forms.Form

    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_7 As System.Windows.Forms.Label
    Public WithEvents _Label1_8 As System.Windows.Forms.Label
    Public WithEvents _Label1_9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Next_Card As System.Windows.Forms.Button
    Public WithEvents Next_Axis As System.Windows.Forms.Button
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents Frame13 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3_5 As System.Windows.Forms.GroupBox
    Public WithEvents grp_ERC_Pulse_Width As System.Windows.Forms.GroupBox
    Public WithEvents grp_ERC_Pulse_Width_6 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ERC_Pulse_Width_5 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ERC_Pulse_Width_4 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ERC_Pulse_Width_3 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ERC_Pulse_Width_2 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ERC_Pulse_Width_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_ERC_Pulse_Width_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_erc_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_erc_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_erc_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_erc_mode_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_erc_mode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_erc_mode_2 As System.Windows.Forms.RadioButton
    Public WithEvents grp_erc_mode_3 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame3_1 As System.Windows.Forms.GroupBox
    Public WithEvents grp_inp_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_inp_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_enable As System.Windows.Forms.GroupBox
    Public WithEvents grp_inp_enable_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_enable_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame3_0 As System.Windows.Forms.GroupBox
    Public WithEvents grp_alm_mode As System.Windows.Forms.GroupBox
    Public WithEvents grp_alm_mode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_alm_mode_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_alm_logic As System.Windows.Forms.GroupBox
End Class
