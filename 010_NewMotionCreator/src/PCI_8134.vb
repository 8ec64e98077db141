Option Strict Off
Option Explicit On
''' <summary>
''' Bindings of the PCI-8134 driver, 8134.dll, one Declare for each call the program makes. Each binds
''' only on its first call, so a missing DLL throws DllNotFoundException then. AxisNo counts
''' across the cards, four axes to a card; CardNo is the card number.
''' </summary>
Module PCI_8134

	''' <summary>
	''' W_8134_InitialA writes the number of cards found into CardCount; the cards are numbered 0 to
	''' CardCount - 1.
	''' </summary>
	Declare Function W_8134_Close Lib "8134.dll" Alias "_8134_Close" (ByVal CardNo As Short) As Short
	''' <summary>
	''' The base address comes back through the ByRef Integer, not through the Short return. The
	''' CardNo must be one of those that W_8134_InitialA reported.
	''' </summary>
	Declare Function W_8134_Get_Base_Addr Lib "8134.dll" Alias "_8134_Get_Base_Addr" (ByVal CardNo As Short, ByRef BaseAddr As Integer) As Short
	''' <summary>
	''' The IRQ channel is written as a 32-bit Integer, because VB Integer is 32 bits wide. The
	''' caller's variable is passed by reference, so it must be an Integer for the value to arrive
	''' unconverted.
	''' </summary>
	Declare Function W_8134_Get_IRQ_Channel Lib "8134.dll" Alias "_8134_Get_IRQ_Channel" (ByVal CardNo As Short, ByRef IrqNo As Integer) As Short
	''' <summary>
	''' Calling this first gives the card numbers every CardNo call needs. With CardCount 2, CardNo
	''' is 0 or 1, AxisNo runs 0 to 7, and W_8134_Close is called once for each of the two cards.
	''' </summary>
	Declare Function W_8134_InitialA Lib "8134.dll" Alias "_8134_InitialA" (ByRef CardCount As Short) As Short
	''' <summary>
	''' All three version values are written through ByRef Integers. The Short result is a separate
	''' value and none of the versions is carried in it.
	''' </summary>
	Declare Function version_info Lib "8134.dll" Alias "_8134_version_info" (ByVal CardNo As Short, ByRef HardwareInfo As Integer, ByRef SoftwareInfo As Integer, ByRef DriverInfo As Integer) As Short

	''' <summary>
	''' fix_max_speed and unfix_max_speed act on the same AxisNo. With four axes to a card, the
	''' third axis of card 1 is AxisNo 1*4+2 = 6.
	''' </summary>
	Declare Function fix_max_speed Lib "8134.dll" Alias "_8134_fix_max_speed" (ByVal AxisNo As Short, ByVal MaxVel As Double) As Short
	''' <summary>
	''' The logic and mode values are Shorts. Under Option Strict Off, an Integer argument is
	''' narrowed implicitly, and a value outside -32768 to 32767 throws OverflowException before the
	''' driver is reached.
	''' </summary>
	Declare Function set_alm_logic Lib "8134.dll" Alias "_8134_set_alm_logic" (ByVal AxisNo As Short, ByVal alm_logic As Short, ByVal alm_mode As Short) As Short
	''' <summary>
	''' cnt_src is a single Short setting for one axis.
	''' </summary>
	Declare Function set_cnt_src Lib "8134.dll" Alias "_8134_set_cnt_src" (ByVal AxisNo As Short, ByVal cnt_src As Short) As Short
	''' <summary>
	''' The arguments are home_mode, org_logic, org_latch and ez_logic. The 8154 and 8158 forms drop
	''' org_latch and add ez_count and erc_out, so home settings cannot be carried over between
	''' modules argument for argument.
	''' </summary>
	Declare Function set_home_config Lib "8134.dll" Alias "_8134_set_home_config" (ByVal AxisNo As Short, ByVal home_mode As Short, ByVal org_logic As Short, ByVal org_latch As Short, ByVal ez_logic As Short) As Short
	''' <summary>
	''' This takes inp_logic first and inp_enable second. B_8154_set_inp and B_8158_set_inp take the
	''' same two values the other way round, so a call ported between modules must swap them.
	''' </summary>
	Declare Function set_inp_logic Lib "8134.dll" Alias "_8134_set_inp_logic" (ByVal AxisNo As Short, ByVal inp_logic As Short, ByVal inp_enable As Short) As Short
	''' <summary>
	''' Both manu_iptmode and op_mode are passed as Shorts by value.
	''' </summary>
	Declare Function set_manu_iptmode Lib "8134.dll" Alias "_8134_set_manu_iptmode" (ByVal AxisNo As Short, ByVal manu_iptmode As Short, ByVal op_mode As Short) As Short
	''' <summary>
	''' move_ratio is a Double passed by value, like every position, speed and time in this module.
	''' </summary>
	Declare Function set_move_ratio Lib "8134.dll" Alias "_8134_set_move_ratio" (ByVal AxisNo As Short, ByVal move_ratio As Double) As Short
	''' <summary>
	''' Only one mode follows the axis here. The 8154 and 8158 forms also take pls_logic.
	''' </summary>
	Declare Function set_pls_iptmode Lib "8134.dll" Alias "_8134_set_pls_iptmode" (ByVal AxisNo As Short, ByVal pls_iptmode As Short) As Short
	Declare Function set_pls_outmode Lib "8134.dll" Alias "_8134_set_pls_outmode" (ByVal AxisNo As Short, ByVal pls_outmode As Short) As Short
	''' <summary>
	''' Enabling is the third argument of this call. The 8154 and 8158 modules put sd_mode in that
	''' place and enable through a separate enable_sd call.
	''' </summary>
	Declare Function set_sd_logic Lib "8134.dll" Alias "_8134_set_sd_logic" (ByVal AxisNo As Short, ByVal sd_logic As Short, ByVal sd_latch As Short, ByVal sd_enable As Short) As Short
	''' <summary>
	''' W_8134_Set_SVON takes the same two arguments as B_8154_set_servo: an AxisNo and a Short
	''' on_off.
	''' </summary>
	Declare Function W_8134_Set_SVON Lib "8134.dll" Alias "_8134_Set_SVON" (ByVal AxisNo As Short, ByVal on_off As Short) As Short
	''' <summary>
	''' unfix_max_speed takes only the axis, so it undoes fix_max_speed without being given the
	''' speed again.
	''' </summary>
	Declare Function unfix_max_speed Lib "8134.dll" Alias "_8134_unfix_max_speed" (ByVal AxisNo As Short) As Short

	''' <summary>
	''' The calls without start_ (and move_xy, move_zu, arc_xy, arc_zu) wait until the move has
	''' ended; the start_ calls return at once. move_ and arc_ take their speeds from set_move_speed
	''' and set_move_accel.
	''' </summary>
	Declare Function a_move Lib "8134.dll" Alias "_8134_a_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' This takes neither card nor axis, only OptFlag.
	''' </summary>
	Declare Function arc_optimization Lib "8134.dll" Alias "_8134_arc_optimization" (ByVal OptFlag As Short) As Short
	''' <summary>
	''' arc_xy and arc_zu address a card rather than an axis and take only a centre and an Angle.
	''' Their speeds come from set_move_speed and set_move_accel, so those two must be called before
	''' the arc is started.
	''' </summary>
	Declare Function arc_xy Lib "8134.dll" Alias "_8134_arc_xy" (ByVal CardNo As Short, ByVal Cx As Double, ByVal Cy As Double, ByVal Angle As Double) As Short
	Declare Function arc_zu Lib "8134.dll" Alias "_8134_arc_zu" (ByVal CardNo As Short, ByVal Cz As Double, ByVal Cu As Double, ByVal Angle As Double) As Short
	''' <summary>
	''' home_move takes a start speed, top speed and Tacc but no position.
	''' </summary>
	Declare Function home_move Lib "8134.dll" Alias "_8134_home_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' manu_move takes only MaxVel, with no position, distance or time.
	''' </summary>
	Declare Function manu_move Lib "8134.dll" Alias "_8134_manu_move" (ByVal AxisNo As Short, ByVal MaxVel As Double) As Short
	''' <summary>
	''' move_xy and move_zu give target positions for an axis pair of one card and wait until the
	''' move ends. Called on a form's thread, they keep that form from repainting until both axes
	''' have stopped.
	''' </summary>
	Declare Function move_xy Lib "8134.dll" Alias "_8134_move_xy" (ByVal CardNo As Short, ByVal PosX As Double, ByVal PosY As Double) As Short
	Declare Function move_zu Lib "8134.dll" Alias "_8134_move_zu" (ByVal CardNo As Short, ByVal PosZ As Double, ByVal PosU As Double) As Short
	''' <summary>
	''' r_move takes Dist where a_move takes Pos; the other four arguments match. rs_move and s_move
	''' add SVacc at the end of the same list.
	''' </summary>
	Declare Function r_move Lib "8134.dll" Alias "_8134_r_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	Declare Function rs_move Lib "8134.dll" Alias "_8134_rs_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	Declare Function s_move Lib "8134.dll" Alias "_8134_s_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	''' <summary>
	''' set_arc_division takes an AxisNo and a Degree, although the arc moves themselves take a
	''' CardNo.
	''' </summary>
	Declare Function set_arc_division Lib "8134.dll" Alias "_8134_set_arc_division" (ByVal AxisNo As Short, ByVal Degree As Double) As Short
	''' <summary>
	''' set_move_accel and set_move_speed take no card or axis. The values they set are therefore
	''' the ones the next move_ or arc_ call uses, whatever its CardNo.
	''' </summary>
	Declare Function set_move_accel Lib "8134.dll" Alias "_8134_set_move_accel" (ByVal Tacc As Double) As Short
	''' <summary>
	''' StrVel comes before MaxVel here, the same order used by every move call in this module.
	''' </summary>
	Declare Function set_move_speed Lib "8134.dll" Alias "_8134_set_move_speed" (ByVal StrVel As Double, ByVal MaxVel As Double) As Short
	''' <summary>
	''' Each start_ call has the same arguments as the waiting call of the same name without the
	''' prefix. Because it returns at once, the caller learns of the stop by polling motion_done.
	''' </summary>
	Declare Function start_a_move Lib "8134.dll" Alias "_8134_start_a_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	Declare Function start_r_move Lib "8134.dll" Alias "_8134_start_r_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	Declare Function start_rs_move Lib "8134.dll" Alias "_8134_start_rs_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	Declare Function start_s_move Lib "8134.dll" Alias "_8134_start_s_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	''' <summary>
	''' The t_ family takes Tdec after Tacc. start_t_move takes Dist and start_ta_move takes Pos.
	''' </summary>
	Declare Function start_t_move Lib "8134.dll" Alias "_8134_start_t_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	Declare Function start_ta_move Lib "8134.dll" Alias "_8134_start_ta_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	''' <summary>
	''' The tas_ calls take the longest list here: Pos, two speeds, then Tacc, SVacc, Tdec and
	''' SVdec, in that order.
	''' </summary>
	Declare Function start_tas_move Lib "8134.dll" Alias "_8134_start_tas_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double, ByVal Tdec As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' sv_move and v_move give no position or distance. v_change and v_stop then take the same
	''' AxisNo.
	''' </summary>
	Declare Function sv_move Lib "8134.dll" Alias "_8134_sv_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double) As Short
	''' <summary>
	''' t_move waits like a_move but takes separate Tacc and Tdec.
	''' </summary>
	Declare Function t_move Lib "8134.dll" Alias "_8134_t_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	Declare Function ta_move Lib "8134.dll" Alias "_8134_ta_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	Declare Function tas_move Lib "8134.dll" Alias "_8134_tas_move" (ByVal AxisNo As Short, ByVal Pos As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal SVacc As Double, ByVal Tdec As Double, ByVal SVdec As Double) As Short
	''' <summary>
	''' v_change takes the new speed and a Time, not a StrVel or Tacc.
	''' </summary>
	Declare Function v_change Lib "8134.dll" Alias "_8134_v_change" (ByVal AxisNo As Short, ByVal NewVel As Double, ByVal Time As Double) As Short
	Declare Function v_move Lib "8134.dll" Alias "_8134_v_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	''' <summary>
	''' v_stop takes only a Tdec after the axis.
	''' </summary>
	Declare Function v_stop Lib "8134.dll" Alias "_8134_v_stop" (ByVal AxisNo As Short, ByVal Tdec As Double) As Short

	''' <summary>
	''' motion_done returns 0 while the axis moves and a nonzero value once it has stopped.
	''' </summary>
	Declare Function get_command Lib "8134.dll" Alias "_8134_get_command" (ByVal AxisNo As Short, ByRef Cmd As Double) As Short
	''' <summary>
	''' The VB name carries a B_ prefix, but only the Alias decides which export is bound. The
	''' platform's export lookup matches that name case-sensitively, so it must stay spelled exactly
	''' as written.
	''' </summary>
	Declare Function B_8134_get_current_speed Lib "8134.dll" Alias "_8134_get_current_speed" (ByVal AxisNo As Short, ByRef Speed As Double) As Short
	''' <summary>
	''' The status word arrives in a 32-bit Integer, separate from the Short return.
	''' </summary>
	Declare Function get_io_status Lib "8134.dll" Alias "_8134_get_io_status" (ByVal AxisNo As Short, ByRef io_sts As Integer) As Short
	''' <summary>
	''' get_position and get_command each write one Double for the axis.
	''' </summary>
	Declare Function get_position Lib "8134.dll" Alias "_8134_get_position" (ByVal AxisNo As Short, ByRef Pos As Double) As Short
	''' <summary>
	''' Because 0 means still moving here, a wait loop reads Do While motion_done(ax) = 0. The 8154
	''' and 8158 forms return 0 once stopped, so that test must be inverted there.
	''' </summary>
	Declare Function motion_done Lib "8134.dll" Alias "_8134_motion_done" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' set_command and set_position write Doubles, matching what get_command and get_position read.
	''' </summary>
	Declare Function set_command Lib "8134.dll" Alias "_8134_set_command" (ByVal AxisNo As Short, ByVal Cmd As Double) As Short
	Declare Function set_position Lib "8134.dll" Alias "_8134_set_position" (ByVal AxisNo As Short, ByVal Pos As Double) As Short

	''' <summary>
	''' INT_Enable writes one event handle per axis of the card into consecutive elements, starting
	''' at the element passed; pass the first of as many free array elements.
	''' </summary>
	Declare Function get_int_status Lib "8134.dll" Alias "_8134_get_int_status" (ByVal AxisNo As Short, ByRef int_status As Integer) As Short
	''' <summary>
	''' INT_Disable, INT_Enable and Set_INT_Control take a CardNo, while get_int_status and
	''' set_int_factor take an AxisNo.
	''' </summary>
	Declare Function W_8134_INT_Disable Lib "8134.dll" Alias "_8134_INT_Disable" (ByVal CardNo As Short) As Short
	''' <summary>
	''' Example: with Dim ev(7) As Integer, W_8134_INT_Enable(1, ev(4)) fills ev(4) to ev(7), one
	''' element for each of axes 4 to 7. Passing ev(6) would need ev(8) and ev(9), which that array
	''' lacks.
	''' </summary>
	Declare Function W_8134_INT_Enable Lib "8134.dll" Alias "_8134_INT_Enable" (ByVal CardNo As Short, ByRef phEvent As Integer) As Short
	Declare Function W_8134_Set_INT_Control Lib "8134.dll" Alias "_8134_Set_INT_Control" (ByVal CardNo As Short, ByVal intFlag As Short) As Short
	''' <summary>
	''' int_factor is a 32-bit Integer, passed by value.
	''' </summary>
	Declare Function set_int_factor Lib "8134.dll" Alias "_8134_set_int_factor" (ByVal AxisNo As Short, ByVal int_factor As Integer) As Short
End Module
