Option Strict Off
Option Explicit On
''' <summary>
''' Bindings of the PCI-8164 driver, 8164.dll, one Declare for each call the program makes. Each binds
''' only on its first call, so a missing DLL throws DllNotFoundException then. AxisNo counts
''' across the cards, four axes to a card; CardNo is the card number.
''' </summary>
Module PCI_8164

	''' <summary>
	''' Per-axis tables hold this many entries: four axes on each of up to 12 cards.
	''' </summary>
	Public Const Max_Channel_8164 As Integer = 48

	''' <summary>
	''' B_8164_initial writes the number of cards found into CardCount; the cards are numbered 0 to
	''' CardCount - 1.
	''' </summary>
	Declare Function B_8164_close Lib "8164.dll" Alias "_8164_close" () As Short
	''' <summary>
	''' Every call here returns a Short status from the driver; a failing call raises no exception,
	''' so callers have to check that value themselves. The ByRef Integer gives the driver the
	''' address of the caller's variable, and the base address is written into it.
	''' </summary>
	Declare Function B_8164_get_base_addr Lib "8164.dll" Alias "_8164_get_base_addr" (ByVal CardNo As Short, ByRef BaseAddr As Integer) As Short
	''' <summary>
	''' IrqNo comes back through the ByRef Integer in the same way as BaseAddr above; the card must
	''' be one of those counted by B_8164_initial.
	''' </summary>
	Declare Function B_8164_get_irq_channel Lib "8164.dll" Alias "_8164_get_irq_channel" (ByVal CardNo As Short, ByRef IrqNo As Integer) As Short
	''' <summary>
	''' CardCount is a ByRef Short. Under Option Strict Off, passing a variable of another type
	''' copies it into a temporary Short and copies the result back after the call. A count too
	''' large for that variable then fails on the copy back.
	''' </summary>
	Declare Function B_8164_initial Lib "8164.dll" Alias "_8164_initial" (ByRef CardCount As Short) As Short
	''' <summary>
	''' All three Integers are outputs filled in by the driver, so pass variables, not literals or
	''' expressions. Their values are only meaningful after a successful status.
	''' </summary>
	Declare Function B_8164_version_info Lib "8164.dll" Alias "_8164_version_info" (ByVal CardNo As Short, ByRef HardwareInfo As Integer, ByRef SoftwareInfo As Integer, ByRef DriverInfo As Integer) As Short

	''' <summary>
	''' MaxVel is passed as a Double. B_8164_unfix_speed_range further down takes only the axis.
	''' </summary>
	Declare Function B_8164_fix_speed_range Lib "8164.dll" Alias "_8164_fix_speed_range" (ByVal AxisNo As Short, ByVal MaxVel As Double) As Short
	''' <summary>
	''' Both settings are plain 16-bit codes passed by value. The driver reads their meaning; this
	''' module defines none of it.
	''' </summary>
	Declare Function B_8164_set_alm Lib "8164.dll" Alias "_8164_set_alm" (ByVal AxisNo As Short, ByVal alm_logic As Short, ByVal alm_mode As Short) As Short
	''' <summary>
	''' Unlike the 8174 module, this module sets limit handling with a single el_mode here. It has
	''' no separate limit-logic call and no software limits.
	''' </summary>
	Declare Function B_8164_set_el Lib "8164.dll" Alias "_8164_set_el" (ByVal AxisNo As Short, ByVal el_mode As Short) As Short
	''' <summary>
	''' erc_on_time is a Short code. The 8174 counterpart takes a pulse width and an extra erc_mode
	''' instead, so the two calls cannot be swapped one for one.
	''' </summary>
	Declare Function B_8164_set_erc Lib "8164.dll" Alias "_8164_set_erc" (ByVal AxisNo As Short, ByVal erc_logic As Short, ByVal erc_on_time As Short) As Short
	''' <summary>
	''' Tolerance is a Short, so it must fit in -32768 to 32767. Under Option Strict Off, a larger
	''' Integer or Double argument throws OverflowException on the conversion, before the driver is
	''' ever called.
	''' </summary>
	Declare Function B_8164_set_error_counter_check Lib "8164.dll" Alias "_8164_set_error_counter_check" (ByVal AxisNo As Short, ByVal Tolerance As Short, ByVal On_Off As Short) As Short
	''' <summary>
	''' Src is a Short selector code.
	''' </summary>
	Declare Function B_8164_set_feedback_src Lib "8164.dll" Alias "_8164_set_feedback_src" (ByVal AxisNo As Short, ByVal Src As Short) As Short
	''' <summary>
	''' The five Shorts are passed by position in the order home_mode, org_logic, ez_logic,
	''' ez_count, erc_out. Swapping two of them still compiles and passes the values to the wrong
	''' settings.
	''' </summary>
	Declare Function B_8164_set_home_config Lib "8164.dll" Alias "_8164_set_home_config" (ByVal AxisNo As Short, ByVal home_mode As Short, ByVal org_logic As Short, ByVal ez_logic As Short, ByVal ez_count As Short, ByVal erc_out As Short) As Short
	''' <summary>
	''' inp_enable comes before inp_logic.
	''' </summary>
	Declare Function B_8164_set_inp Lib "8164.dll" Alias "_8164_set_inp" (ByVal AxisNo As Short, ByVal inp_enable As Short, ByVal inp_logic As Short) As Short
	''' <summary>
	''' ltc_logic is a single Short code for the axis.
	''' </summary>
	Declare Function B_8164_set_ltc_logic Lib "8164.dll" Alias "_8164_set_ltc_logic" (ByVal AxisNo As Short, ByVal ltc_logic As Short) As Short
	''' <summary>
	''' move_ratio is a Double, passed by value.
	''' </summary>
	Declare Function B_8164_set_move_ratio Lib "8164.dll" Alias "_8164_set_move_ratio" (ByVal AxisNo As Short, ByVal move_ratio As Double) As Short
	''' <summary>
	''' pls_iptmode and pls_logic are separate Shorts, in that order.
	''' </summary>
	Declare Function B_8164_set_pls_iptmode Lib "8164.dll" Alias "_8164_set_pls_iptmode" (ByVal AxisNo As Short, ByVal pls_iptmode As Short, ByVal pls_logic As Short) As Short
	''' <summary>
	''' pls_outmode is a single Short code.
	''' </summary>
	Declare Function B_8164_set_pls_outmode Lib "8164.dll" Alias "_8164_set_pls_outmode" (ByVal AxisNo As Short, ByVal pls_outmode As Short) As Short
	''' <summary>
	''' This 8164 form carries the Enable flag as its first setting. The 8174 set_sd has no Enable
	''' and needs a separate B_8174_enable_sd call.
	''' </summary>
	Declare Function B_8164_set_sd Lib "8164.dll" Alias "_8164_set_sd" (ByVal AxisNo As Short, ByVal Enable As Short, ByVal sd_logic As Short, ByVal sd_latch As Short, ByVal sd_mode As Short) As Short
	''' <summary>
	''' on_off is passed as a Short.
	''' </summary>
	Declare Function B_8164_set_servo Lib "8164.dll" Alias "_8164_set_servo" (ByVal AxisNo As Short, ByVal on_off As Short) As Short
	''' <summary>
	''' Takes only the axis number and no speed.
	''' </summary>
	Declare Function B_8164_unfix_speed_range Lib "8164.dll" Alias "_8164_unfix_speed_range" (ByVal AxisNo As Short) As Short

	''' <summary>
	''' Moves return at once and run on; Dist is relative, Pos absolute. The _xy calls move the
	''' first two axes of CardNo; CW_CCW is 0 for clockwise, 1 for counter-clockwise.
	''' </summary>
	Declare Function B_8164_emg_stop Lib "8164.dll" Alias "_8164_emg_stop" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' StrVel, MaxVel and Tacc are the only profile values; there is no deceleration time and no
	''' target.
	''' </summary>
	Declare Function B_8164_home_move Lib "8164.dll" Alias "_8164_home_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' Takes the same three profile values as B_8164_home_move plus ORGOffset, all Doubles in that
	''' order.
	''' </summary>
	Declare Function B_8164_home_search Lib "8164.dll" Alias "_8164_home_search" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal ORGOffset As Double) As Short
	''' <summary>
	''' NewPos is a single Double for one axis. The 8174 module declares no matching call.
	''' </summary>
	Declare Function B_8164_p_change Lib "8164.dll" Alias "_8164_p_change" (ByVal AxisNo As Short, ByVal NewPos As Double) As Short
	''' <summary>
	''' SpeedLimit is the only Double argument.
	''' </summary>
	Declare Function B_8164_pulser_vmove Lib "8164.dll" Alias "_8164_pulser_vmove" (ByVal AxisNo As Short, ByVal SpeedLimit As Double) As Short
	''' <summary>
	''' Tdec is the only timing value passed to this stop. B_8164_emg_stop above takes nothing but
	''' the axis.
	''' </summary>
	Declare Function B_8164_sd_stop Lib "8164.dll" Alias "_8164_sd_stop" (ByVal AxisNo As Short, ByVal Tdec As Double) As Short
	''' <summary>
	''' The sa/ta arc forms take the centre and end as Cx, Cy, Ex, Ey. The sr/tr forms take
	''' OffsetCx, OffsetCy, OffsetEx, OffsetEy in the same order. CW_CCW sits between the geometry
	''' and the speeds.
	''' </summary>
	Declare Function B_8164_start_sa_arc_xy Lib "8164.dll" Alias "_8164_start_sa_arc_xy" (ByVal CardNo As Short, ByVal Cx As Double, ByVal Cy As Double, ByVal Ex As Double, ByVal Ey As Double, ByVal CW_CCW As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' The s forms take two more Doubles than the t forms, SVacc and SVdec, after Tdec. Every
	''' argument is positional, so leaving one out or adding one shifts all the later values.
	''' </summary>
	Declare Function B_8164_start_sa_move Lib "8164.dll" Alias "_8164_start_sa_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' The CardNo here is a card number, not an axis number. PosX and PosY are two Doubles passed
	''' side by side.
	''' </summary>
	Declare Function B_8164_start_sa_move_xy Lib "8164.dll" Alias "_8164_start_sa_move_xy" (ByVal CardNo As Short, ByVal PosX As Double, ByVal PosY As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' This has the same argument layout as B_8164_start_sa_arc_xy, but the four geometry values
	''' are offsets.
	''' </summary>
	Declare Function B_8164_start_sr_arc_xy Lib "8164.dll" Alias "_8164_start_sr_arc_xy" (ByVal CardNo As Short, ByVal OffsetCx As Double, ByVal OffsetCy As Double, ByVal OffsetEx As Double, ByVal OffsetEy As Double, ByVal CW_CCW As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' Dist is a Double passed by value.
	''' </summary>
	Declare Function B_8164_start_sr_move Lib "8164.dll" Alias "_8164_start_sr_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' DistX and DistY are both Doubles, and they come before the six profile values.
	''' </summary>
	Declare Function B_8164_start_sr_move_xy Lib "8164.dll" Alias "_8164_start_sr_move_xy" (ByVal CardNo As Short, ByVal DistX As Double, ByVal DistY As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' This t form of the arc ends at Tdec, with no SVacc or SVdec.
	''' </summary>
	Declare Function B_8164_start_ta_arc_xy Lib "8164.dll" Alias "_8164_start_ta_arc_xy" (ByVal CardNo As Short, ByVal Cx As Double, ByVal Cy As Double, ByVal Ex As Double, ByVal Ey As Double, ByVal CW_CCW As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Pos is followed by StrVel, MaxVel, Tacc and Tdec, in that order.
	''' </summary>
	Declare Function B_8164_start_ta_move Lib "8164.dll" Alias "_8164_start_ta_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Like the other _xy calls, it is addressed by card, not by axis.
	''' </summary>
	Declare Function B_8164_start_ta_move_xy Lib "8164.dll" Alias "_8164_start_ta_move_xy" (ByVal CardNo As Short, ByVal PosX As Double, ByVal PosY As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' This is the relative t arc: offsets, then direction, then four profile Doubles.
	''' </summary>
	Declare Function B_8164_start_tr_arc_xy Lib "8164.dll" Alias "_8164_start_tr_arc_xy" (ByVal CardNo As Short, ByVal OffsetCx As Double, ByVal OffsetCy As Double, ByVal OffsetEx As Double, ByVal OffsetEy As Double, ByVal CW_CCW As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Dist comes first, then StrVel, MaxVel, Tacc and Tdec.
	''' </summary>
	Declare Function B_8164_start_tr_move Lib "8164.dll" Alias "_8164_start_tr_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' Takes the same profile values as B_8164_start_tr_move, for the card's pair of axes.
	''' </summary>
	Declare Function B_8164_start_tr_move_xy Lib "8164.dll" Alias "_8164_start_tr_move_xy" (ByVal CardNo As Short, ByVal DistX As Double, ByVal DistY As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' sv_move takes SVacc but no SVdec, Tdec or target. tv_move below drops SVacc as well.
	''' </summary>
	Declare Function B_8164_sv_move Lib "8164.dll" Alias "_8164_sv_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	''' <summary>
	''' Takes only StrVel, MaxVel and Tacc.
	''' </summary>
	Declare Function B_8164_tv_move Lib "8164.dll" Alias "_8164_tv_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' NewVel and Time are both Doubles, passed by value.
	''' </summary>
	Declare Function B_8164_v_change Lib "8164.dll" Alias "_8164_v_change" (ByVal AxisNo As Short, ByVal NewVel As Double, ByVal Time As Double) As Short

	''' <summary>
	''' The inputs are those of the matching start_ call; the profile the driver works out comes
	''' back in the ByRef Doubles.
	''' </summary>
	Declare Function B_8164_get_sa_move_profile Lib "8164.dll" Alias "_8164_get_sa_move_profile" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pSVacc As Double, ByRef pSVdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' The sr profile has the same shape as the sa profile, with Dist in place of Pos. It has eight
	''' inputs and seven ByRef outputs, ending with pTconst.
	''' </summary>
	Declare Function B_8164_get_sr_move_profile Lib "8164.dll" Alias "_8164_get_sr_move_profile" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pSVacc As Double, ByRef pSVdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' The t profiles have five outputs, lacking pSVacc and pSVdec.
	''' </summary>
	Declare Function B_8164_get_ta_move_profile Lib "8164.dll" Alias "_8164_get_ta_move_profile" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' Pass seven variables for the five outputs; the driver writes into each of them.
	''' </summary>
	Declare Function B_8164_get_tr_move_profile Lib "8164.dll" Alias "_8164_get_tr_move_profile" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pTconst As Double) As Short

	''' <summary>
	''' motion_done returns 0 once the axis has stopped, otherwise the motion state code that
	''' Check_io_sts names.
	''' </summary>
	Declare Function B_8164_get_command Lib "8164.dll" Alias "_8164_get_command" (ByVal AxisNo As Short, ByRef Cmd As Integer) As Short
	''' <summary>
	''' Speed is written as a Double through the ByRef argument.
	''' </summary>
	Declare Function B_8164_get_current_speed Lib "8164.dll" Alias "_8164_get_current_speed" (ByVal AxisNo As Short, ByRef Speed As Double) As Short
	''' <summary>
	''' error_count is written into a 32-bit Integer.
	''' </summary>
	Declare Function B_8164_get_error_counter Lib "8164.dll" Alias "_8164_get_error_counter" (ByVal AxisNo As Short, ByRef error_count As Integer) As Short
	''' <summary>
	''' io_sts comes back as one 32-bit Integer per axis.
	''' </summary>
	Declare Function B_8164_get_io_status Lib "8164.dll" Alias "_8164_get_io_status" (ByVal AxisNo As Short, ByRef io_sts As Integer) As Short
	''' <summary>
	''' Pos is a Double output.
	''' </summary>
	Declare Function B_8164_get_position Lib "8164.dll" Alias "_8164_get_position" (ByVal AxisNo As Short, ByRef Pos As Double) As Short
	''' <summary>
	''' Pos is a Double output here too, written by the driver.
	''' </summary>
	Declare Function B_8164_get_target_pos Lib "8164.dll" Alias "_8164_get_target_pos" (ByVal AxisNo As Short, ByRef Pos As Double) As Short
	''' <summary>
	''' This is the only query in this group that returns its result directly, not through a ByRef
	''' argument.
	''' </summary>
	Declare Function B_8164_motion_done Lib "8164.dll" Alias "_8164_motion_done" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' Takes only the axis.
	''' </summary>
	Declare Function B_8164_reset_error_counter Lib "8164.dll" Alias "_8164_reset_error_counter" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' Pos is a Double input here, passed by value.
	''' </summary>
	Declare Function B_8164_reset_target_pos Lib "8164.dll" Alias "_8164_reset_target_pos" (ByVal AxisNo As Short, ByVal Pos As Double) As Short
	''' <summary>
	''' In this module Cmd is an Integer, in both set and get. The 8174 module passes it as a
	''' Double, so code shared between the cards has to convert it.
	''' </summary>
	Declare Function B_8164_set_command Lib "8164.dll" Alias "_8164_set_command" (ByVal AxisNo As Short, ByVal Cmd As Integer) As Short
	''' <summary>
	''' Pos is passed by value as a Double.
	''' </summary>
	Declare Function B_8164_set_position Lib "8164.dll" Alias "_8164_set_position" (ByVal AxisNo As Short, ByVal Pos As Double) As Short

	''' <summary>
	''' INT_Enable writes one event handle per axis of the card into consecutive elements, starting
	''' at the element passed; pass the first of as many free array elements.
	''' </summary>
	Declare Function B_8164_get_int_status Lib "8164.dll" Alias "_8164_get_int_status" (ByVal AxisNo As Short, ByRef error_int_status As Integer, ByRef event_int_status As Integer) As Short
	''' <summary>
	''' intFlag is a Short, and the call is addressed by card.
	''' </summary>
	Declare Function B_8164_int_control Lib "8164.dll" Alias "_8164_int_control" (ByVal CardNo As Short, ByVal intFlag As Short) As Short
	''' <summary>
	''' Addressed by card, with no other argument.
	''' </summary>
	Declare Function B_8164_int_disable Lib "8164.dll" Alias "_8164_int_disable" (ByVal CardNo As Short) As Short
	''' <summary>
	''' phEvent is ByRef, so an array element passed here lends the driver the address of that slot.
	''' The slots that follow it must belong to the same array.
	''' </summary>
	Declare Function B_8164_int_enable Lib "8164.dll" Alias "_8164_int_enable" (ByVal CardNo As Short, ByRef phEvent As Integer) As Short
	''' <summary>
	''' int_factor is a 32-bit Integer, not a Short.
	''' </summary>
	Declare Function B_8164_set_int_factor Lib "8164.dll" Alias "_8164_set_int_factor" (ByVal AxisNo As Short, ByVal int_factor As Integer) As Short
	''' <summary>
	''' InputMode comes before Inverse, both Shorts.
	''' </summary>
	Declare Function B_8164_set_pulser_iptmode Lib "8164.dll" Alias "_8164_set_pulser_iptmode" (ByVal AxisNo As Short, ByVal InputMode As Short, ByVal Inverse As Short) As Short
End Module
