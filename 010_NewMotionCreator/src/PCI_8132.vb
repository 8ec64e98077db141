Option Strict Off
Option Explicit On
''' <summary>
''' Bindings of the PCI-8132 driver, 8132.dll, one Declare for each call the program makes. Each binds
''' only on its first call, so a missing DLL throws DllNotFoundException then. AxisNo counts
''' across the cards, two axes to a card; CardNo is the card number.
''' </summary>
Module PCI_8132

	''' <summary>
	''' B_8132_InitialA writes the number of cards found into CardCount; the cards are numbered 0 to
	''' CardCount - 1.
	''' </summary>
	Declare Function B_8132_Close Lib "8132.dll" Alias "_8132_Close" (ByVal CardNo As Short) As Short
	''' <summary>
	''' Each entry point is looked up by its Alias, which begins with an underscore. The B_ names
	''' exist only on the Visual Basic side, so renaming a Declare affects only its callers, while
	''' changing an Alias changes which export is bound. Get_Base_Addr fills two Integers in one
	''' call, so both variables must be passed even when only one address is wanted.
	''' </summary>
	Declare Function B_8132_Get_Base_Addr Lib "8132.dll" Alias "_8132_Get_Base_Addr" (ByVal CardNo As Short, ByRef BaseAddr As Integer, ByRef BaseAddr2 As Integer) As Short
	Declare Function B_8132_Get_IRQ_Channel Lib "8132.dll" Alias "_8132_Get_IRQ_Channel" (ByVal CardNo As Short, ByRef IrqNo As Integer) As Short
	''' <summary>
	''' InitialA is the only call here that takes neither a card nor an axis number, so it can run
	''' before any card number is known. With a CardCount of 2, AxisNo values run across four axes,
	''' two for card 0 and two for card 1.
	''' </summary>
	Declare Function B_8132_InitialA Lib "8132.dll" Alias "_8132_InitialA" (ByRef CardCount As Integer) As Short
	''' <summary>
	''' version_info takes CardNo, not AxisNo, and writes three Integers. For the second card pass
	''' 1, not one of that card's axis numbers.
	''' </summary>
	Declare Function B_8132_version_info Lib "8132.dll" Alias "_8132_version_info" (ByVal CardNo As Short, ByRef HardwareInfo As Integer, ByRef SoftwareInfo As Integer, ByRef DriverInfo As Integer) As Short

	''' <summary>
	''' fix_max_speed and unfix_speed_range have the same signature, an AxisNo and a Double MaxVel,
	''' so passing arguments meant for one to the other still compiles; check the name when editing
	''' a call.
	''' </summary>
	Declare Function B_8132_fix_max_speed Lib "8132.dll" Alias "_8132_fix_max_speed" (ByVal AxisNo As Short, ByVal MaxVel As Double) As Short
	''' <summary>
	''' The setup calls take their modes as Short values by value, and set_alm_logic, set_inp_logic,
	''' set_sd_logic and set_home_config each take several of them in a fixed order. With Option
	''' Strict Off, an Integer or Boolean passed by mistake is converted rather than rejected; for
	''' example, True arrives as -1.
	''' </summary>
	Declare Function B_8132_set_alm_logic Lib "8132.dll" Alias "_8132_set_alm_logic" (ByVal AxisNo As Short, ByVal alm_logic As Short, ByVal alm_mode As Short) As Short
	Declare Function B_8132_set_cnt_src Lib "8132.dll" Alias "_8132_set_cnt_src" (ByVal AxisNo As Short, ByVal cnt_src As Short) As Short
	Declare Function B_8132_set_home_config Lib "8132.dll" Alias "_8132_set_home_config" (ByVal AxisNo As Short, ByVal home_mode As Short, ByVal org_logic As Short, ByVal org_latch As Short, ByVal ez_logic As Short) As Short
	Declare Function B_8132_set_inp_logic Lib "8132.dll" Alias "_8132_set_inp_logic" (ByVal AxisNo As Short, ByVal inp_logic As Short, ByVal inp_enable As Short) As Short
	Declare Function B_8132_set_manu_iptmode Lib "8132.dll" Alias "_8132_set_manu_iptmode" (ByVal AxisNo As Short, ByVal manu_iptmode As Short, ByVal op_mode As Short) As Short
	''' <summary>
	''' set_move_ratio takes a Double per axis, unlike the Short mode setters around it.
	''' </summary>
	Declare Function B_8132_set_move_ratio Lib "8132.dll" Alias "_8132_set_move_ratio" (ByVal AxisNo As Short, ByVal move_ratio As Double) As Short
	Declare Function B_8132_set_pls_iptmode Lib "8132.dll" Alias "_8132_set_pls_iptmode" (ByVal AxisNo As Short, ByVal pls_iptmode As Short) As Short
	Declare Function B_8132_set_pls_outmode Lib "8132.dll" Alias "_8132_set_pls_outmode" (ByVal AxisNo As Short, ByVal pls_outmode As Short) As Short
	Declare Function B_8132_set_sd_logic Lib "8132.dll" Alias "_8132_set_sd_logic" (ByVal AxisNo As Short, ByVal sd_logic As Short, ByVal sd_latch As Short, ByVal sd_enable As Short) As Short
	''' <summary>
	''' Set_SVON takes on_off as a Short per axis. None of the motion calls below takes an on/off
	''' argument.
	''' </summary>
	Declare Function B_8132_Set_SVON Lib "8132.dll" Alias "_8132_Set_SVON" (ByVal AxisNo As Short, ByVal on_off As Short) As Short
	Declare Function B_8132_unfix_speed_range Lib "8132.dll" Alias "_8132_unfix_speed_range" (ByVal AxisNo As Short, ByVal MaxVel As Double) As Short

	''' <summary>
	''' The calls without start_ wait until the move has ended; the start_ calls return at once.
	''' </summary>
	Declare Function B_8132_a_move Lib "8132.dll" Alias "_8132_a_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' home_move, like v_move, takes no Pos or Dist, only StrVel, MaxVel and Tacc.
	''' </summary>
	Declare Function B_8132_home_move Lib "8132.dll" Alias "_8132_home_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' manu_move takes MaxVel alone, with no start velocity or acceleration time.
	''' </summary>
	Declare Function B_8132_manu_move Lib "8132.dll" Alias "_8132_manu_move" (ByVal AxisNo As Short, ByVal MaxVel As Double) As Short
	Declare Function B_8132_r_move Lib "8132.dll" Alias "_8132_r_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' The r forms take Dist where the a forms take Pos, and the s forms add SVacc after Tacc. As a
	''' result, rs_move and s_move differ only in Dist versus Pos, and so do start_rs_move and
	''' start_s_move.
	''' </summary>
	Declare Function B_8132_rs_move Lib "8132.dll" Alias "_8132_rs_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	Declare Function B_8132_s_move Lib "8132.dll" Alias "_8132_s_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	Declare Function B_8132_start_a_move Lib "8132.dll" Alias "_8132_start_a_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	Declare Function B_8132_start_r_move Lib "8132.dll" Alias "_8132_start_r_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	Declare Function B_8132_start_rs_move Lib "8132.dll" Alias "_8132_start_rs_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	Declare Function B_8132_start_s_move Lib "8132.dll" Alias "_8132_start_s_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	''' <summary>
	''' The t forms take Tdec as a separate argument after Tacc, so the deceleration time can be set
	''' apart from the acceleration time. The r, a, s and rs forms carry only Tacc.
	''' </summary>
	Declare Function B_8132_start_t_move Lib "8132.dll" Alias "_8132_start_t_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	Declare Function B_8132_start_ta_move Lib "8132.dll" Alias "_8132_start_ta_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' The tas forms take Tacc, SVacc, Tdec, SVdec in that order, but get_sa_move_profile takes
	''' Tacc, Tdec, SVacc, SVdec. Passing the same four variables positionally to both would swap
	''' SVacc with Tdec.
	''' </summary>
	Declare Function B_8132_start_tas_move Lib "8132.dll" Alias "_8132_start_tas_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double, ByVal Tdec As Double, ByVal SVdec As Double) As Short
	Declare Function B_8132_t_move Lib "8132.dll" Alias "_8132_t_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	Declare Function B_8132_ta_move Lib "8132.dll" Alias "_8132_ta_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	Declare Function B_8132_tas_move Lib "8132.dll" Alias "_8132_tas_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double, ByVal Tdec As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' v_move takes no Pos or Dist. v_stop, which takes only AxisNo and a Tdec, is the call in this
	''' module that pairs with it.
	''' </summary>
	Declare Function B_8132_v_move Lib "8132.dll" Alias "_8132_v_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	Declare Function B_8132_v_stop Lib "8132.dll" Alias "_8132_v_stop" (ByVal AxisNo As Short, ByVal Tdec As Double) As Short

	''' <summary>
	''' The inputs are those of the matching start_ call; the profile the driver works out comes
	''' back in the ByRef Doubles.
	''' </summary>
	Declare Function B_8132_get_sa_move_profile Lib "8132.dll" Alias "_8132_get_sa_move_profile" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pSVacc As Double, ByRef pSVdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' get_sr_move_profile takes Dist where get_sa_move_profile takes Pos, and keeps the same Tacc,
	''' Tdec, SVacc, SVdec order. It also returns the same seven values, with pTconst last.
	''' </summary>
	Declare Function B_8132_get_sr_move_profile Lib "8132.dll" Alias "_8132_get_sr_move_profile" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal SVacc As Double, ByVal SVdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pSVacc As Double, ByRef pSVdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' get_ta_move_profile takes start_ta_move's Pos, StrVel, MaxVel, Tacc and Tdec in the same
	''' order, so one set of variables can feed both. It returns four profile values plus pTconst.
	''' </summary>
	Declare Function B_8132_get_ta_move_profile Lib "8132.dll" Alias "_8132_get_ta_move_profile" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pTconst As Double) As Short
	''' <summary>
	''' get_tr_move_profile matches start_t_move's Dist, StrVel, MaxVel, Tacc, Tdec argument for
	''' argument.
	''' </summary>
	Declare Function B_8132_get_tr_move_profile Lib "8132.dll" Alias "_8132_get_tr_move_profile" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTdec As Double, ByRef pTconst As Double) As Short

	''' <summary>
	''' motion_done returns 0 while the axis moves and a nonzero value once it has stopped.
	''' </summary>
	Declare Function B_8132_get_command Lib "8132.dll" Alias "_8132_get_command" (ByVal AxisNo As Short, ByRef Cmd As Double) As Short
	''' <summary>
	''' get_command and get_position each write one Double through ByRef. set_command and
	''' set_position take the same Double type by value, so a value read can be written back with no
	''' conversion.
	''' </summary>
	Declare Function B_8132_get_current_speed Lib "8132.dll" Alias "_8132_get_current_speed" (ByVal AxisNo As Short, ByRef Speed As Double) As Short
	''' <summary>
	''' get_io_status writes the axis status into a single Integer through ByRef, not into separate
	''' flags.
	''' </summary>
	Declare Function B_8132_get_io_status Lib "8132.dll" Alias "_8132_get_io_status" (ByVal AxisNo As Short, ByRef io_sts As Integer) As Short
	Declare Function B_8132_get_position Lib "8132.dll" Alias "_8132_get_position" (ByVal AxisNo As Short, ByRef Pos As Double) As Short
	''' <summary>
	''' motion_done has no ByRef output. Its state is the Short return value itself, whereas the
	''' other calls return their results through parameters.
	''' </summary>
	Declare Function B_8132_motion_done Lib "8132.dll" Alias "_8132_motion_done" (ByVal AxisNo As Short) As Short
	Declare Function B_8132_set_command Lib "8132.dll" Alias "_8132_set_command" (ByVal AxisNo As Short, ByVal Cmd As Double) As Short
	Declare Function B_8132_set_position Lib "8132.dll" Alias "_8132_set_position" (ByVal AxisNo As Short, ByVal Pos As Double) As Short

	''' <summary>
	''' INT_Enable writes one event handle per axis of the card into consecutive elements, starting
	''' at the element passed; pass the first of as many free array elements.
	''' </summary>
	Declare Function B_8132_get_int_status Lib "8132.dll" Alias "_8132_get_int_status" (ByVal AxisNo As Short, ByRef int_status As Integer) As Short
	''' <summary>
	''' INT_Disable, like INT_Enable and Set_INT_Control, takes only CardNo, so it acts on a whole
	''' card rather than on one axis.
	''' </summary>
	Declare Function B_8132_INT_Disable Lib "8132.dll" Alias "_8132_INT_Disable" (ByVal CardNo As Short) As Short
	''' <summary>
	''' Because phEvent is ByRef Integer, passing an array element hands the driver that element's
	''' address. For card 0, pass handles(0) of an array with at least two elements; for card 1,
	''' pass handles(2), so its handles follow card 0's without overwriting them.
	''' </summary>
	Declare Function B_8132_INT_Enable Lib "8132.dll" Alias "_8132_INT_Enable" (ByVal CardNo As Short, ByRef phEvent As Integer) As Short
	''' <summary>
	''' Set_INT_Control takes two Short flags per card. set_int_factor works per axis with an
	''' Integer factor, and get_int_status reads one Integer per axis.
	''' </summary>
	Declare Function B_8132_Set_INT_Control Lib "8132.dll" Alias "_8132_Set_INT_Control" (ByVal CardNo As Short, ByVal intFlag1 As Short, ByVal intFlag2 As Short) As Short
	Declare Function B_8132_set_int_factor Lib "8132.dll" Alias "_8132_set_int_factor" (ByVal AxisNo As Short, ByVal int_factor As Integer) As Short

	''' <summary>
	''' DI and DO work per card, not per axis. DI writes the inputs into one Integer through ByRef,
	''' and DO takes the whole output value as one Integer by value.
	''' </summary>
	Declare Function B_8132_DI Lib "8132.dll" Alias "_8132_DI" (ByVal CardNo As Short, ByRef DiStatus As Integer) As Short
	Declare Function B_8132_DO Lib "8132.dll" Alias "_8132_DO" (ByVal CardNo As Short, ByVal DoValue As Integer) As Short
End Module
