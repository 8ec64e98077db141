Option Strict Off
Option Explicit On
''' <summary>
''' Bindings of the PCI-8174 driver, 8174.dll, one Declare for each call the program makes. Each binds
''' only on its first call, so a missing DLL throws DllNotFoundException then. AxisNo counts
''' across the cards, four axes to a card; CardNo is the card number.
''' </summary>
Module PCI_8174

	''' <summary>
	''' B_8174_initial writes one bit per card found into CardID_InBit, bit n for card n.
	''' </summary>
	Declare Function B_8174_close Lib "8174.dll" Alias "_8174_close" () As Short
	''' <summary>
	''' The three version values are ByRef Integers that the driver fills.
	''' </summary>
	Declare Function B_8174_get_version Lib "8174.dll" Alias "_8174_get_version" (ByVal CardNo As Short, ByRef Firmware_ver As Integer, ByRef Driver_ver As Integer, ByRef DLL_ver As Integer) As Short
	''' <summary>
	''' Only CardID_InBit is an output; Manual_ID and line_value are passed by value. For example, a
	''' result of 5, binary 101, means cards 0 and 2 were found and card 1 was not. So card numbers
	''' here need not run without gaps, unlike the count B_8164_initial returns.
	''' </summary>
	Declare Function B_8174_initial Lib "8174.dll" Alias "_8174_initial" (ByRef CardID_InBit As Integer, ByVal Manual_ID As Short, ByVal line_value As Integer) As Short

	''' <summary>
	''' Takes only the axis; compare the Action code that enable_soft_limit takes.
	''' </summary>
	Declare Function B_8174_disable_soft_limit Lib "8174.dll" Alias "_8174_disable_soft_limit" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' The 8174 switches slow-down on and off here, apart from the logic, latch and mode that
	''' B_8174_set_sd sets.
	''' </summary>
	Declare Function B_8174_enable_sd Lib "8174.dll" Alias "_8174_enable_sd" (ByVal AxisNo As Short, ByVal Enable As Short) As Short
	''' <summary>
	''' Action is a single Short code. The limits themselves come from B_8174_set_soft_limit.
	''' </summary>
	Declare Function B_8174_enable_soft_limit Lib "8174.dll" Alias "_8174_enable_soft_limit" (ByVal AxisNo As Short, ByVal Action As Short) As Short
	''' <summary>
	''' alm_logic comes before alm_mode.
	''' </summary>
	Declare Function B_8174_set_alm Lib "8174.dll" Alias "_8174_set_alm" (ByVal AxisNo As Short, ByVal alm_logic As Short, ByVal alm_mode As Short) As Short
	''' <summary>
	''' This has four arguments where the 8164 form has three: erc_logic, erc_pulse_width, erc_mode.
	''' </summary>
	Declare Function B_8174_set_erc Lib "8174.dll" Alias "_8174_set_erc" (ByVal AxisNo As Short, ByVal erc_logic As Short, ByVal erc_pulse_width As Short, ByVal erc_mode As Short) As Short
	''' <summary>
	''' FA_Speed is a Double passed by value.
	''' </summary>
	Declare Function B_8174_set_fa_speed Lib "8174.dll" Alias "_8174_set_fa_speed" (ByVal AxisNo As Short, ByVal FA_Speed As Double) As Short
	''' <summary>
	''' Src is a Short selector.
	''' </summary>
	Declare Function B_8174_set_feedback_src Lib "8174.dll" Alias "_8174_set_feedback_src" (ByVal AxisNo As Short, ByVal Src As Short) As Short
	''' <summary>
	''' This has the same five Shorts, in the same order, as the 8164 home configuration.
	''' </summary>
	Declare Function B_8174_set_home_config Lib "8174.dll" Alias "_8174_set_home_config" (ByVal AxisNo As Short, ByVal home_mode As Short, ByVal org_logic As Short, ByVal ez_logic As Short, ByVal ez_count As Short, ByVal erc_out As Short) As Short
	''' <summary>
	''' inp_enable comes before inp_logic, as on the 8164.
	''' </summary>
	Declare Function B_8174_set_inp Lib "8174.dll" Alias "_8174_set_inp" (ByVal AxisNo As Short, ByVal inp_enable As Short, ByVal inp_logic As Short) As Short
	''' <summary>
	''' ltc_src chooses a source code; the 8164 module has no such call.
	''' </summary>
	Declare Function B_8174_set_latch_source Lib "8174.dll" Alias "_8174_set_latch_source" (ByVal AxisNo As Short, ByVal ltc_src As Short) As Short
	''' <summary>
	''' Limit polarity is set here apart from B_8174_set_limit_mode, where the 8164 combines both
	''' into one el_mode.
	''' </summary>
	Declare Function B_8174_set_limit_logic Lib "8174.dll" Alias "_8174_set_limit_logic" (ByVal AxisNo As Short, ByVal Logic As Short) As Short
	''' <summary>
	''' limit_mode is one Short code.
	''' </summary>
	Declare Function B_8174_set_limit_mode Lib "8174.dll" Alias "_8174_set_limit_mode" (ByVal AxisNo As Short, ByVal limit_mode As Short) As Short
	''' <summary>
	''' ltc_logic is one Short per axis.
	''' </summary>
	Declare Function B_8174_set_ltc_logic Lib "8174.dll" Alias "_8174_set_ltc_logic" (ByVal AxisNo As Short, ByVal ltc_logic As Short) As Short
	''' <summary>
	''' move_ratio is a Double.
	''' </summary>
	Declare Function B_8174_set_move_ratio Lib "8174.dll" Alias "_8174_set_move_ratio" (ByVal AxisNo As Short, ByVal move_ratio As Double) As Short
	''' <summary>
	''' pcs_logic has no counterpart in the 8164 module.
	''' </summary>
	Declare Function B_8174_set_pcs_logic Lib "8174.dll" Alias "_8174_set_pcs_logic" (ByVal AxisNo As Short, ByVal pcs_logic As Short) As Short
	''' <summary>
	''' pls_iptmode comes first, then pls_logic.
	''' </summary>
	Declare Function B_8174_set_pls_iptmode Lib "8174.dll" Alias "_8174_set_pls_iptmode" (ByVal AxisNo As Short, ByVal pls_iptmode As Short, ByVal pls_logic As Short) As Short
	''' <summary>
	''' pls_outmode is one Short code.
	''' </summary>
	Declare Function B_8174_set_pls_outmode Lib "8174.dll" Alias "_8174_set_pls_outmode" (ByVal AxisNo As Short, ByVal pls_outmode As Short) As Short
	''' <summary>
	''' Only logic, latch and mode are set here; the on/off switch is B_8174_enable_sd.
	''' </summary>
	Declare Function B_8174_set_sd Lib "8174.dll" Alias "_8174_set_sd" (ByVal AxisNo As Short, ByVal sd_logic As Short, ByVal sd_latch As Short, ByVal sd_mode As Short) As Short
	''' <summary>
	''' on_off is passed as a Short.
	''' </summary>
	Declare Function B_8174_set_servo Lib "8174.dll" Alias "_8174_set_servo" (ByVal AxisNo As Short, ByVal on_off As Short) As Short
	''' <summary>
	''' The limits are Integers although positions elsewhere are Doubles. Under Option Strict Off a
	''' Double argument is converted with banker's rounding, so 1234.5 becomes 1234 and 1235.5
	''' becomes 1236. A value beyond the Int32 range throws OverflowException before the call.
	''' </summary>
	Declare Function B_8174_set_soft_limit Lib "8174.dll" Alias "_8174_set_soft_limit" (ByVal AxisNo As Short, ByVal Plus_Limit As Integer, ByVal Neg_Limit As Integer) As Short

	''' <summary>
	''' Moves return at once and run on; Dist is relative, Pos absolute. The _xy calls move the
	''' first two axes of CardNo; CW_CCW is 0 for clockwise, 1 for counter-clockwise.
	''' </summary>
	Declare Function B_8174_emg_stop Lib "8174.dll" Alias "_8174_emg_stop" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' Takes StrVel, MaxVel and Tacc only, as on the 8164.
	''' </summary>
	Declare Function B_8174_home_move Lib "8174.dll" Alias "_8174_home_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' ORGOffset follows the three profile Doubles.
	''' </summary>
	Declare Function B_8174_home_search Lib "8174.dll" Alias "_8174_home_search" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal ORGOffset As Double) As Short
	''' <summary>
	''' SpeedLimit is a single Double.
	''' </summary>
	Declare Function B_8174_pulser_vmove Lib "8174.dll" Alias "_8174_pulser_vmove" (ByVal AxisNo As Short, ByVal SpeedLimit As Double) As Short
	''' <summary>
	''' Tdec is the only timing argument.
	''' </summary>
	Declare Function B_8174_sd_stop Lib "8174.dll" Alias "_8174_sd_stop" (ByVal AxisNo As Short, ByVal Tdec As Double) As Short
	''' <summary>
	''' Has the same twelve positional arguments as B_8164_start_sa_arc_xy: geometry, CW_CCW, then
	''' six profile Doubles.
	''' </summary>
	Declare Function B_8174_start_sa_arc_xy Lib "8174.dll" Alias "_8174_start_sa_arc_xy" (ByVal CardNo As Short, ByVal Cx As Double, ByVal Cy As Double, ByVal Ex As Double, ByVal Ey As Double, ByVal CW_CCW As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' The s forms add SVacc and SVdec after Tdec.
	''' </summary>
	Declare Function B_8174_start_sa_move Lib "8174.dll" Alias "_8174_start_sa_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' Addressed by card, with PosX before PosY.
	''' </summary>
	Declare Function B_8174_start_sa_move_xy Lib "8174.dll" Alias "_8174_start_sa_move_xy" (ByVal CardNo As Short, ByVal PosX As Double, ByVal PosY As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' Offsets take the place of Cx, Cy, Ex, Ey, in the same order.
	''' </summary>
	Declare Function B_8174_start_sr_arc_xy Lib "8174.dll" Alias "_8174_start_sr_arc_xy" (ByVal CardNo As Short, ByVal OffsetCx As Double, ByVal OffsetCy As Double, ByVal OffsetEx As Double, ByVal OffsetEy As Double, ByVal CW_CCW As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' Dist is relative, followed by the full S-curve profile.
	''' </summary>
	Declare Function B_8174_start_sr_move Lib "8174.dll" Alias "_8174_start_sr_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' DistX and DistY come before the profile values.
	''' </summary>
	Declare Function B_8174_start_sr_move_xy Lib "8174.dll" Alias "_8174_start_sr_move_xy" (ByVal CardNo As Short, ByVal DistX As Double, ByVal DistY As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' This t arc stops at Tdec, with no SV terms.
	''' </summary>
	Declare Function B_8174_start_ta_arc_xy Lib "8174.dll" Alias "_8174_start_ta_arc_xy" (ByVal CardNo As Short, ByVal Cx As Double, ByVal Cy As Double, ByVal Ex As Double, ByVal Ey As Double, ByVal CW_CCW As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Pos plus four profile Doubles.
	''' </summary>
	Declare Function B_8174_start_ta_move Lib "8174.dll" Alias "_8174_start_ta_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Addressed by card, with two absolute coordinates.
	''' </summary>
	Declare Function B_8174_start_ta_move_xy Lib "8174.dll" Alias "_8174_start_ta_move_xy" (ByVal CardNo As Short, ByVal PosX As Double, ByVal PosY As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Relative arc with four profile Doubles.
	''' </summary>
	Declare Function B_8174_start_tr_arc_xy Lib "8174.dll" Alias "_8174_start_tr_arc_xy" (ByVal CardNo As Short, ByVal OffsetCx As Double, ByVal OffsetCy As Double, ByVal OffsetEx As Double, ByVal OffsetEy As Double, ByVal CW_CCW As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Dist plus StrVel, MaxVel, Tacc, Tdec.
	''' </summary>
	Declare Function B_8174_start_tr_move Lib "8174.dll" Alias "_8174_start_tr_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Relative two-axis form addressed by card.
	''' </summary>
	Declare Function B_8174_start_tr_move_xy Lib "8174.dll" Alias "_8174_start_tr_move_xy" (ByVal CardNo As Short, ByVal DistX As Double, ByVal DistY As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Includes SVacc but no SVdec.
	''' </summary>
	Declare Function B_8174_sv_move Lib "8174.dll" Alias "_8174_sv_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	''' <summary>
	''' Takes only StrVel, MaxVel and Tacc. This module declares no v_change or p_change to alter a
	''' move once it has started.
	''' </summary>
	Declare Function B_8174_tv_move Lib "8174.dll" Alias "_8174_tv_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short

	''' <summary>
	''' The inputs are those of the matching start_ call; the profile the driver works out comes
	''' back in the ByRef Doubles.
	''' </summary>
	Declare Function B_8174_get_sa_move_profile Lib "8174.dll" Alias "_8174_get_sa_move_profile" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pSVacc As Double, ByRef pSVdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' Eight inputs, then seven ByRef outputs ending with pTconst.
	''' </summary>
	Declare Function B_8174_get_sr_move_profile Lib "8174.dll" Alias "_8174_get_sr_move_profile" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pSVacc As Double, ByRef pSVdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' The t profile returns five values, lacking pSVacc and pSVdec.
	''' </summary>
	Declare Function B_8174_get_ta_move_profile Lib "8174.dll" Alias "_8174_get_ta_move_profile" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' Needs the same five output variables as the ta profile.
	''' </summary>
	Declare Function B_8174_get_tr_move_profile Lib "8174.dll" Alias "_8174_get_tr_move_profile" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pTconst As Double) As Short

	''' <summary>
	''' motion_done returns 0 once the axis has stopped, otherwise the motion state code that
	''' Check_io_sts names.
	''' </summary>
	Declare Function B_8174_get_command Lib "8174.dll" Alias "_8174_get_command" (ByVal AxisNo As Short, ByRef Cmd As Double) As Short
	''' <summary>
	''' Speed is a Double output.
	''' </summary>
	Declare Function B_8174_get_current_speed Lib "8174.dll" Alias "_8174_get_current_speed" (ByVal AxisNo As Short, ByRef Speed As Double) As Short
	''' <summary>
	''' io_sts is a 32-bit Integer output.
	''' </summary>
	Declare Function B_8174_get_io_status Lib "8174.dll" Alias "_8174_get_io_status" (ByVal AxisNo As Short, ByRef io_sts As Integer) As Short
	''' <summary>
	''' Pos is written as a Double.
	''' </summary>
	Declare Function B_8174_get_position Lib "8174.dll" Alias "_8174_get_position" (ByVal AxisNo As Short, ByRef Pos As Double) As Short
	''' <summary>
	''' The target comes back as a Double.
	''' </summary>
	Declare Function B_8174_get_target_pos Lib "8174.dll" Alias "_8174_get_target_pos" (ByVal AxisNo As Short, ByRef Pos As Double) As Short
	''' <summary>
	''' Returns its result directly, not through a ByRef argument.
	''' </summary>
	Declare Function B_8174_motion_done Lib "8174.dll" Alias "_8174_motion_done" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' The 8174 module declares this reset, but no call that reads the error counter back.
	''' </summary>
	Declare Function B_8174_reset_error_counter Lib "8174.dll" Alias "_8174_reset_error_counter" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' Pos is a Double input.
	''' </summary>
	Declare Function B_8174_reset_target_pos Lib "8174.dll" Alias "_8174_reset_target_pos" (ByVal AxisNo As Short, ByVal Pos As Double) As Short
	''' <summary>
	''' Cmd is a Double here, against the Integer of the 8164 module. Pass a Double variable to the
	''' ByRef get_command, or the value is converted on its way back.
	''' </summary>
	Declare Function B_8174_set_command Lib "8174.dll" Alias "_8174_set_command" (ByVal AxisNo As Short, ByVal Cmd As Double) As Short
	''' <summary>
	''' Pos is passed by value as a Double.
	''' </summary>
	Declare Function B_8174_set_position Lib "8174.dll" Alias "_8174_set_position" (ByVal AxisNo As Short, ByVal Pos As Double) As Short

	''' <summary>
	''' All inputs of the card come back together in one Integer, addressed by card.
	''' </summary>
	Declare Function B_8174_get_gpio_input Lib "8174.dll" Alias "_8174_get_gpio_input" (ByVal CardNo As Short, ByRef DiStatus As Integer) As Short
	''' <summary>
	''' SelectNo is an Integer while Channel and Logic are Shorts. They are passed by position in
	''' the order Channel, SelectNo, Logic.
	''' </summary>
	Declare Function B_8174_set_gpio_input_function Lib "8174.dll" Alias "_8174_set_gpio_input_function" (ByVal CardNo As Short, ByVal Channel As Short, ByVal SelectNo As Integer, ByVal Logic As Short) As Short
	''' <summary>
	''' InputMode comes before Inverse, as on the 8164.
	''' </summary>
	Declare Function B_8174_set_pulser_iptmode Lib "8174.dll" Alias "_8174_set_pulser_iptmode" (ByVal AxisNo As Short, ByVal InputMode As Short, ByVal Inverse As Short) As Short
	''' <summary>
	''' DoValue sets the card's outputs as one whole Integer in a single call, so every output is
	''' written at once.
	''' </summary>
	Declare Function B_8174_set_gpio_output Lib "8174.dll" Alias "_8174_set_gpio_output" (ByVal CardNo As Short, ByVal DoValue As Integer) As Short
End Module
