/*
 * Declares managed entry points into the native library 8102x64.dll. Each static extern method is
 * forwarded by platform invoke to the export named in its EntryPoint, and each C# name is that
 * export name with "B" put in front. No managed logic sits between the caller and the library, so
 * argument checking, any card or axis state, and the meaning of every short return value are all
 * handled natively. Inputs go by value as 16-bit short, 32-bit int or 64-bit double, results come
 * back through ref parameters, and the *_move_all methods pass arrays by address; no order between
 * calls is checked here.
 */
using System;
using System.Runtime.InteropServices;
using Microsoft.VisualBasic.CompilerServices;


namespace _8102_Compare_Triggerx64
{
	/// <summary>
	/// StandardModule marks a Visual Basic module so VB callers can use the members unqualified; C#
	/// ignores it, so C# code still writes HSL_Motion.Member. The class holds only static externs,
	/// so nothing is kept or shared on the managed side between calls.
	/// </summary>
	[StandardModule]
	public sealed class HSL_Motion
	{
		/// <summary>
		/// Every declaration here repeats one attribute pattern: ExactSpelling makes the runtime
		/// look up only the exact export name, without A or W suffixes; CharSet.Ansi changes
		/// nothing because no string or char crosses the boundary; SetLastError saves the thread's
		/// last error right after the call, so Marshal.GetLastWin32Error must be read before any
		/// other platform call overwrites it. CardID_InBit is passed as a pointer to the caller's
		/// int, so it must be assigned before the call and afterwards holds whatever 32-bit value
		/// the native code wrote.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_initial", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_initial(ref int CardID_InBit, short Manual_ID);
		/// <summary>
		/// The library is loaded on the first call, not when the class loads. If 8102x64.dll cannot
		/// be found, that first call throws DllNotFoundException, and if an export name is absent,
		/// calling that method throws EntryPointNotFoundException, so a program can start normally
		/// and fail later.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_close", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_close();
		/// <summary>
		/// The three outputs have different widths: firmware_ver is a 16-bit short, while
		/// driver_ver and dll_ver are 32-bit ints. C# applies no conversion to ref arguments, so
		/// each must be a variable of exactly that type.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_get_version", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_version(short card_id, ref short firmware_ver, ref int driver_ver, ref int dll_ver);
		/// <summary>
		/// Both codes go by value as 32-bit ints, so any value from -2147483648 to 2147483647
		/// reaches the library unchecked.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_security_key", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_security_key(short card_id, int old_secu_code, int New_secu_code);
		[DllImport("8102x64.dll", EntryPoint="_8102_check_security_key", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_check_security_key(short card_id, int secu_code);
		[DllImport("8102x64.dll", EntryPoint="_8102_reset_security_key", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_reset_security_key(short card_id);
		/// <summary>
		/// Takes no file name and no card number, so which file is read and which cards it applies
		/// to is decided entirely inside the library.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_config_from_file", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_config_from_file();
		/// <summary>
		/// Axis-level calls take AxisNo and card-level calls take card_id, and both are 16-bit. An
		/// int index needs a cast, and an unchecked cast wraps, so (short)32768 becomes -32768.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_limit_logic", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_limit_logic(short AxisNo, short Logic);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_limit_mode", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_limit_mode(short AxisNo, short limit_mode);
		/// <summary>
		/// SelectNo is a 32-bit int here, even though card_id beside it is a short.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_select_pin23_input", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_select_pin23_input(short card_id, int SelectNo);
		[DllImport("8102x64.dll", EntryPoint="_8102_select_pin57_input", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_select_pin57_input(short card_id, int SelectNo);
		/// <summary>
		/// The setter sends do_value by value, and the paired getter reads a value back through a
		/// ref int, so reading back takes a second call. do_value is a full 32-bit int, so a mask
		/// with bit 31 set is negative in C#: 1 &lt;&lt; 31 is -2147483648.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_gpio_output", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_gpio_output(short card_id, int do_value);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_gpio_output", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_gpio_output(short card_id, ref int do_status);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_gpio_input", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_gpio_input(short card_id, ref int di_status);
		/// <summary>
		/// The "2" and "_n" variants below share this int signature and differ in this class only
		/// by export name.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_gpio_output2", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_gpio_output2(short card_id, int do_value);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_gpio_output2", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_gpio_output2(short card_id, ref int do_status);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_gpio_input2", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_gpio_input2(short card_id, ref int di_status);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_gpio_output_n", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_gpio_output_n(short card_id, int do_value);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_gpio_output_n", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_gpio_output_n(short card_id, ref int do_status);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_gpio_input_n", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_gpio_input_n(short card_id, ref int di_status);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_gpio_output2_n", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_gpio_output2_n(short card_id, int do_value);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_gpio_input2_n", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_gpio_input2_n(short card_id, ref int di_status);
		/// <summary>
		/// on_off, like the other flag-like arguments here (enable, Enable, logic values), is a
		/// short rather than a bool. The number is passed as given, so values other than 0 and 1
		/// also reach the native code.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_servo", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_servo(short AxisNo, short on_off);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_pcs_logic", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_pcs_logic(short AxisNo, short pcs_logic);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_pcs", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_pcs(short AxisNo, short enable);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_ltc_logic", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_ltc_logic(short AxisNo, short ltc_logic);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_clr_mode", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_clr_mode(short AxisNo, short clr_mode);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_sd", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_sd(short AxisNo, short sd_logic, short sd_latch, short sd_mode);
		[DllImport("8102x64.dll", EntryPoint="_8102_enable_sd", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_enable_sd(short AxisNo, short Enable);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_inp", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_inp(short AxisNo, short inp_enable, short inp_logic);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_erc", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_erc(short AxisNo, short erc_logic, short erc_pulse_width);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_alm", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_alm(short AxisNo, short alm_logic, short alm_mode);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_pls_iptmode", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_pls_iptmode(short AxisNo, short pls_iptmode, short pls_logic);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_pls_outmode", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_pls_outmode(short AxisNo, short pls_outmode);
		/// <summary>
		/// The ratio crosses as a 64-bit double, so a fraction such as 0.5 arrives unrounded.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_move_ratio", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_move_ratio(short AxisNo, double move_ratio);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_latch_source", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_latch_source(short AxisNo, short ltc_src);
		[DllImport("8102x64.dll", EntryPoint="_8102_clr_counter_select", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_clr_counter_select(short AxisNo, short CounterBit);
		/// <summary>
		/// AxisNo and CounterNo together pick the value, which is written to Pos as a double, even
		/// though the command counter further down crosses as an int.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_get_latch_data", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_latch_data(short AxisNo, short CounterNo, ref double Pos);
		/// <summary>
		/// io_sts receives a raw 32-bit value, and any bit meanings are defined by the library.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_get_io_status", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_io_status(short AxisNo, ref int io_sts);
		/// <summary>
		/// Has no ref output, so its short return value is the only result the caller receives.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_motion_done", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_motion_done(short AxisNo);
		[DllImport("8102x64.dll", EntryPoint="_8102_int_control", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_int_control(short card_id, short intFlag);
		/// <summary>
		/// Platform calls run synchronously on the caller's thread, so this call keeps that thread
		/// in native code until the library returns. Called from a UI thread, it stalls message
		/// handling for that whole time.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_wait_error_interrupt", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_wait_error_interrupt(short AxisNo, int TimeOut_ms);
		/// <summary>
		/// Blocks the calling thread in the same way as the error wait. IntFactorBitNo goes as a
		/// 16-bit short, while the setter below takes int_factor as a 32-bit int.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_wait_motion_interrupt", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_wait_motion_interrupt(short AxisNo, short IntFactorBitNo, int TimeOut_ms);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_motion_int_factor", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_motion_int_factor(short AxisNo, int int_factor);
		/// <summary>
		/// The card-level counterpart of the motion wait: it is keyed by card_id instead of AxisNo
		/// and blocks the calling thread in the same way.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_wait_gpio_interrupt", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_wait_gpio_interrupt(short card_id, short IntFactorBitNo, int TimeOut_ms);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_gpio_int_factor", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_gpio_int_factor(short card_id, int int_factor);
		/// <summary>
		/// Pos is written through a pointer to an 8-byte double, and set_position below sends a
		/// double by value.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_get_position", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_position(short AxisNo, ref double Pos);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_position", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_position(short AxisNo, double Pos);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_feedback_src", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_feedback_src(short AxisNo, short Src);
		/// <summary>
		/// Command values cross as 32-bit ints while positions cross as doubles, so moving a value
		/// between them needs a cast. (int)2.5 gives 2, and a double above 2147483647 does not fit.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_get_command", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_command(short AxisNo, ref int Cmd);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_command", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_command(short AxisNo, int Cmd);
		/// <summary>
		/// error_Renamed is a 16-bit short, narrower than the other counters here, so the value
		/// read back spans only -32768 to 32767.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_get_error_counter", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_error_counter(short AxisNo, ref short error_Renamed);
		[DllImport("8102x64.dll", EntryPoint="_8102_reset_error_counter", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_reset_error_counter(short AxisNo);
		/// <summary>
		/// CntSrc goes as a short and CntValue as a double; get_general_counter below reads the
		/// value back through a ref double.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_general_counter", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_general_counter(short AxisNo, short CntSrc, double CntValue);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_general_counter", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_general_counter(short AxisNo, ref double Pos);
		[DllImport("8102x64.dll", EntryPoint="_8102_reset_target_pos", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_reset_target_pos(short AxisNo, double Pos);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_target_pos", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_target_pos(short AxisNo, ref double Pos);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_current_speed", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_current_speed(short AxisNo, ref double speed);
		/// <summary>
		/// All velocity and time arguments are doubles passed by value in the order shown. Because
		/// they share one type, the compiler cannot catch a swapped StrVel and MaxVel, so named
		/// arguments at call sites keep them in order.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_tv_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_tv_move(short AxisNo, double StrVel, double MaxVel, double Tacc);
		[DllImport("8102x64.dll", EntryPoint="_8102_sv_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_sv_move(short AxisNo, double StrVel, double MaxVel, double Tacc, double SVacc);
		[DllImport("8102x64.dll", EntryPoint="_8102_dwell_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_dwell_move(short AxisNo, double miniSecond);
		/// <summary>
		/// tr takes Dist where ta takes Pos in the same slot, and both are doubles. Passing one
		/// where the other is meant compiles and simply sends a different number.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_start_tr_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_tr_move(short AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec);
		[DllImport("8102x64.dll", EntryPoint="_8102_start_ta_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_ta_move(short AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec);
		/// <summary>
		/// The s forms add SVacc and SVdec after Tdec, which makes eight doubles in a row, so
		/// argument order is the only thing that keeps them apart.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_start_sr_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_sr_move(short AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);
		[DllImport("8102x64.dll", EntryPoint="_8102_start_sa_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_sa_move(short AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);
		/// <summary>
		/// The two-axis forms take CardNo rather than AxisNo, so which axes move is chosen inside
		/// the library, not named by the caller.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_start_tr_move_xy", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_tr_move_xy(short CardNo, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);
		[DllImport("8102x64.dll", EntryPoint="_8102_start_ta_move_xy", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_ta_move_xy(short CardNo, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);
		[DllImport("8102x64.dll", EntryPoint="_8102_start_sr_move_xy", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_sr_move_xy(short CardNo, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);
		[DllImport("8102x64.dll", EntryPoint="_8102_start_sa_move_xy", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_sa_move_xy(short CardNo, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);
		/// <summary>
		/// CW_CCW is the only short among ten arguments and sits between the coordinate doubles and
		/// the velocity doubles. A constant such as 0 or 1 converts to short implicitly, but an int
		/// variable needs a cast.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_start_tr_arc_xy", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_tr_arc_xy(short CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, short CW_CCW, double StrVel, double MaxVel, double Tacc, double Tdec);
		/// <summary>
		/// The ta arc form takes Cx, Cy, Ex, Ey where the tr form takes offsets, with identical
		/// types, so mixing them up is not caught at compile time.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_start_ta_arc_xy", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_ta_arc_xy(short CardNo, double Cx, double Cy, double Ex, double Ey, short CW_CCW, double StrVel, double MaxVel, double Tacc, double Tdec);
		[DllImport("8102x64.dll", EntryPoint="_8102_start_sr_arc_xy", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_sr_arc_xy(short CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, short CW_CCW, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);
		[DllImport("8102x64.dll", EntryPoint="_8102_start_sa_arc_xy", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_sa_arc_xy(short CardNo, double Cx, double Cy, double Ex, double Ey, short CW_CCW, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);
		/// <summary>
		/// All six settings are shorts by value; nothing here validates them.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_home_config", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_home_config(short AxisNo, short home_mode, short org_logic, short ez_logic, short ez_count, short erc_out);
		[DllImport("8102x64.dll", EntryPoint="_8102_home_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_home_move(short AxisNo, double StrVel, double MaxVel, double Tacc);
		[DllImport("8102x64.dll", EntryPoint="_8102_home_search", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_home_search(short AxisNo, double StrVel, double MaxVel, double Tacc, double ORGOffset);
		/// <summary>
		/// Takes only the axis, while sd_stop below also takes Tdec as a double.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_emg_stop", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_emg_stop(short AxisNo);
		[DllImport("8102x64.dll", EntryPoint="_8102_sd_stop", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_sd_stop(short AxisNo, double Tdec);
		/// <summary>
		/// Disable is a 32-bit int, unlike the short flags used elsewhere in this class.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_disable_pulser_input", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_disable_pulser_input(short AxisNo, int Disable);
		[DllImport("8102x64.dll", EntryPoint="_8102_pulser_pmove", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_pulser_pmove(short AxisNo, double Dist, double SpeedLimit);
		[DllImport("8102x64.dll", EntryPoint="_8102_pulser_vmove", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_pulser_vmove(short AxisNo, double SpeedLimit);
		/// <summary>
		/// DivF and MultiF are both shorts, so each is limited to -32768..32767 before it reaches
		/// the library.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_pulser_ratio", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_pulser_ratio(short AxisNo, short DivF, short MultiF);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_pulser_iptmode", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_pulser_iptmode(short AxisNo, short InputMode, short Inverse);
		/// <summary>
		/// short and double arrays are blittable, so each array is pinned for the duration of the
		/// call and passed as the address of element zero, and a null array is passed as a null
		/// pointer. No array length crosses the boundary, only TotalAxes: with TotalAxes = 2 and
		/// arrays of length 4, the library still gets the count 2 and six start addresses. The
		/// native side may use those addresses only until the call returns.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_tr_move_all", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_tr_move_all(short TotalAxes, short[] AxisArray, double[] DistA, double[] StrVelA, double[] MaxVelA, double[] TaccA, double[] TdecA);
		/// <summary>
		/// The sa form passes eight arrays; SVaccA and SVdecA come after TdecA, and the same
		/// pinning rules apply.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_sa_move_all", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_sa_move_all(short TotalAxes, short[] AxisArray, double[] PosA, double[] StrVelA, double[] MaxVelA, double[] TaccA, double[] TdecA, double[] SVaccA, double[] SVdecA);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_ta_move_all", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_ta_move_all(short TotalAxes, short[] AxisArray, double[] PosA, double[] StrVelA, double[] MaxVelA, double[] TaccA, double[] TdecA);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_sr_move_all", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_sr_move_all(short TotalAxes, short[] AxisArray, double[] DistA, double[] StrVelA, double[] MaxVelA, double[] TaccA, double[] TdecA, double[] SVaccA, double[] SVdecA);
		/// <summary>
		/// Takes only FirstAxisNo, so any per-axis targets it acts on must already be held inside
		/// the library.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_start_move_all", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_start_move_all(short FirstAxisNo);
		/// <summary>
		/// Like the start call, it is keyed by FirstAxisNo alone.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_stop_move_all", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_stop_move_all(short FirstAxisNo);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_trigger_logic", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_trigger_logic(short AxisNo, short Logic);
		/// <summary>
		/// Every comparator setter passes Data as a 32-bit int, so a double position must be cast,
		/// which truncates toward zero: 100.9 becomes 100.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_error_comparator", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_error_comparator(short AxisNo, short CmpSrc, short CmpMethod, int Data);
		/// <summary>
		/// The general comparator adds CmpAction between CmpMethod and Data; all three selectors
		/// are shorts.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_general_comparator", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_general_comparator(short AxisNo, short CmpSrc, short CmpMethod, short CmpAction, int Data);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_trigger_comparator", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_trigger_comparator(short AxisNo, short CmpSrc, short CmpMethod, int Data);
		[DllImport("8102x64.dll", EntryPoint="_8102_disable_soft_limit", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_disable_soft_limit(short AxisNo);
		[DllImport("8102x64.dll", EntryPoint="_8102_enable_soft_limit", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_enable_soft_limit(short AxisNo, short Action);
		/// <summary>
		/// Plus_Limit comes before Neg_Limit. Both are ints, so swapping them compiles without
		/// complaint.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_soft_limit", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_soft_limit(short AxisNo, int Plus_Limit, int Neg_Limit);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_continuous_move", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_continuous_move(short AxisNo, short conti_logic);
		/// <summary>
		/// Like motion_done, it returns its result only as the short return value.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_check_continuous_buffer", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_check_continuous_buffer(short AxisNo);
		[DllImport("8102x64.dll", EntryPoint="_8102_backlash_comp", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_backlash_comp(short AxisNo, short CompPulse, short Mode);
		/// <summary>
		/// ReverseTime and ForwardTime are 32-bit ints, unlike the double times used by the move
		/// calls.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_suppress_vibration", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_suppress_vibration(short AxisNo, int ReverseTime, int ForwardTime);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_fa_speed", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_fa_speed(short AxisNo, double FA_Speed);
		[DllImport("8102x64.dll", EntryPoint="_8102_set_res_distance", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_res_distance(short AxisNo, double Res_Distance);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_res_distance", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_res_distance(short AxisNo, ref double Res_Distance);
		/// <summary>
		/// The profile getters take the requested values by value and write the library's values
		/// into the p-prefixed refs, so requested and returned numbers can be compared. Each ref
		/// must be a separate double variable.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_get_tr_move_profile", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_tr_move_profile(short AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, ref double pStrVel, ref double pMaxVel, ref double pTacc, ref double pTdec, ref double pTconst);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_ta_move_profile", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_ta_move_profile(short AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, ref double pStrVel, ref double pMaxVel, ref double pTacc, ref double pTdec, ref double pTconst);
		/// <summary>
		/// The s-profile getters return seven values, because pSVacc and pSVdec come before
		/// pTconst.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_get_sr_move_profile", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_sr_move_profile(short AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec, ref double pStrVel, ref double pMaxVel, ref double pTacc, ref double pTdec, ref double pSVacc, ref double pSVdec, ref double pTconst);
		[DllImport("8102x64.dll", EntryPoint="_8102_get_sa_move_profile", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_get_sa_move_profile(short AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec, ref double pStrVel, ref double pMaxVel, ref double pTacc, ref double pTdec, ref double pSVacc, ref double pSVdec, ref double pTconst);
		/// <summary>
		/// NewPos is sent as a double by value, and the short return value is the only result.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_position_override", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_position_override(short AxisNo, double NewPos);
		/// <summary>
		/// NewVelPercent and Time are both doubles, so their order is all that tells them apart.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_speed_override", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_speed_override(short AxisNo, double NewVelPercent, double Time);
		/// <summary>
		/// Enable comes last, as a short, after the double OvrdSpeed.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_set_max_override_speed", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_set_max_override_speed(short AxisNo, double OvrdSpeed, short Enable);
		/// <summary>
		/// Has the same parameter list as set_trigger_comparator, so calling the wrong one of the
		/// two compiles without any error.
		/// </summary>
		[DllImport("8102x64.dll", EntryPoint="_8102_ring_counter_set", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true)]
		public static extern short B_8102_ring_counter_set(short AxisNo, short CmpSrc, short CmpMethod, int Data);
	}
}
