' Exposes a native motion-control and general-purpose I/O library to Visual Basic as plain
' functions, one Declare per exported entry point. Each declaration maps a B_-prefixed name to an
' underscore-prefixed export through Alias, and each returns a Short status code. Values pass to
' the library ByVal, and results come back through ByRef parameters, which the library writes in
' place. No state or logic lives here, so the parameter widths and passing modes are the whole
' contract with the library.
Option Strict Off
Option Explicit On
''' <summary>
''' Module members are shared across the project, so callers can invoke these functions without
''' qualifying them by module name.
''' </summary>
Module PCI_8144

	''' <summary>
	''' CardID_InBit is ByRef, so the library fills it on return, while Manual_ID goes in by value.
	''' </summary>
	Declare Function B_8144_initial Lib "8144.dll" Alias "_8144_initial" (ByRef CardID_InBit As Integer, ByVal Manual_ID As Short) As Short
	Declare Function B_8144_close Lib "8144.dll" Alias "_8144_close" () As Short

	''' <summary>
	''' The three security-key calls take card_id as a 32-bit Integer, but most other card-level
	''' calls use Short, so each width must match the native export it declares.
	''' </summary>
	Declare Function B_8144_set_security_key Lib "8144.dll" Alias "_8144_set_security_key" (ByVal card_id As Integer, ByVal old_secu_code As Integer, ByVal new_secu_code As Integer) As Short
	Declare Function B_8144_check_security_key Lib "8144.dll" Alias "_8144_check_security_key" (ByVal card_id As Integer, ByVal secu_code As Integer) As Short
	Declare Function B_8144_reset_security_key Lib "8144.dll" Alias "_8144_reset_security_key" (ByVal card_id As Integer) As Short

	''' <summary>
	''' The version call returns four Integers through ByRef, leaving the Short return value free
	''' for the status code.
	''' </summary>
	Declare Function B_8144_get_version Lib "8144.dll" Alias "_8144_get_version" (ByVal card_id As Short, ByRef Dll_1 As Integer, ByRef Dll_2 As Integer, ByRef FirmwareVersion As Integer, ByRef DriverVersion As Integer) As Short

	''' <summary>
	''' Axis-level calls take AxisNo as a 16-bit Short; Option Strict Off lets callers pass an
	''' Integer variable, which is narrowed implicitly and fails at run time if it does not fit.
	''' </summary>
	Declare Function B_8144_set_limit_logic Lib "8144.dll" Alias "_8144_set_limit_logic" (ByVal AxisNo As Short, ByVal Logic As Short) As Short
	Declare Function B_8144_get_limit_logic Lib "8144.dll" Alias "_8144_get_limit_logic" (ByVal AxisNo As Short, ByRef Logic As Short) As Short
	''' <summary>
	''' The motion I/O status is read into a ByRef Integer, and a caller must test its bits itself
	''' because no flag constants are declared here.
	''' </summary>
	Declare Function B_8144_get_mio_status Lib "8144.dll" Alias "_8144_get_mio_status" (ByVal AxisNo As Short, ByRef MotionIo_sts As Integer) As Short
	Declare Function B_8144_enable_org_stop Lib "8144.dll" Alias "_8144_enable_org_stop" (ByVal AxisNo As Short, ByVal Enable As Short) As Short

	Declare Function B_8144_set_mio_sensitivity Lib "8144.dll" Alias "_8144_set_mio_sensitivity" (ByVal AxisNo As Short, ByVal Enable As Short) As Short

	''' <summary>
	''' Motion interrupt factors are set per axis as a Short, while the GPIO factor on the next line
	''' is set per card as an Integer.
	''' </summary>
	Declare Function B_8144_set_motion_interrupt_factor Lib "8144.dll" Alias "_8144_set_motion_interrupt_factor" (ByVal AxisNo As Short, ByVal int_factor As Short) As Short
	Declare Function B_8144_set_gpio_interrupt_factor Lib "8144.dll" Alias "_8144_set_gpio_interrupt_factor" (ByVal card_id As Short, ByVal int_factor As Integer) As Short
	Declare Function B_8144_wait_single_motion_interrupt Lib "8144.dll" Alias "_8144_wait_single_motion_interrupt" (ByVal AxisNo As Short, ByVal IntFactorBitNo As Short, ByVal TimeOut_ms As Integer) As Short
	Declare Function B_8144_wait_single_gpio_interrupt Lib "8144.dll" Alias "_8144_wait_single_gpio_interrupt" (ByVal card_id As Short, ByVal IntFactorBitNo As Short, ByVal TimeOut_ms As Integer) As Short
	''' <summary>
	''' The call waits on a whole IntFactorBitNo value rather than one bit number, combines the bits
	''' according to WaitOption, and reports which GPIO interrupts fired in GpioIntTriggeredInBits.
	''' </summary>
	Declare Function B_8144_wait_multiple_gpio_interrupt Lib "8144.dll" Alias "_8144_wait_multiple_gpio_interrupt" (ByVal card_id As Short, ByVal IntFactorBitNo As Integer, ByVal WaitOption As Short, ByVal TimeOut_ms As Integer, ByRef GpioIntTriggeredInBits As Integer) As Short
	Declare Function B_8144_set_pls_outmode Lib "8144.dll" Alias "_8144_set_pls_outmode" (ByVal AxisNo As Short, ByVal PulseLogic As Short) As Short
	Declare Function B_8144_set_pls_outmode2 Lib "8144.dll" Alias "_8144_set_pls_outmode2" (ByVal AxisNo As Short, ByVal PulseMode As Short, ByVal PulseLogic As Short) As Short

	Declare Function B_8144_enable_sd_signal Lib "8144.dll" Alias "_8144_enable_sd_signal" (ByVal AxisNo As Short, ByVal Enable As Short) As Short

	''' <summary>
	''' The tv and sv moves take start velocity, maximum velocity and acceleration time as Doubles,
	''' but unlike the tr and sr moves below they take no distance.
	''' </summary>
	Declare Function B_8144_tv_move Lib "8144.dll" Alias "_8144_tv_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	Declare Function B_8144_sv_move Lib "8144.dll" Alias "_8144_sv_move" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short

	''' <summary>
	''' The tr and sr moves add a Dist argument ahead of the same three velocity and timing
	''' parameters as the tv and sv moves.
	''' </summary>
	Declare Function B_8144_start_tr_move Lib "8144.dll" Alias "_8144_start_tr_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short
	Declare Function B_8144_start_sr_move Lib "8144.dll" Alias "_8144_start_sr_move" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double) As Short

	''' <summary>
	''' Both stops take only the axis number.
	''' </summary>
	Declare Function B_8144_emg_stop Lib "8144.dll" Alias "_8144_emg_stop" (ByVal AxisNo As Short) As Short
	Declare Function B_8144_dec_stop Lib "8144.dll" Alias "_8144_dec_stop" (ByVal AxisNo As Short) As Short
	''' <summary>
	''' Motion state comes back through ByRef Short outputs, so a caller polls these rather than
	''' receiving a callback.
	''' </summary>
	Declare Function B_8144_motion_done Lib "8144.dll" Alias "_8144_motion_done" (ByVal AxisNo As Short, ByRef OperatingOrStop As Short) As Short
	Declare Function B_8144_motion_status Lib "8144.dll" Alias "_8144_motion_status" (ByVal AxisNo As Short, ByRef MotionStatusInBit As Short) As Short
	''' <summary>
	''' The remaining pulse count is read as a Double but written as an Integer, so a value read
	''' back must be converted before it is passed to the setter.
	''' </summary>
	Declare Function B_8144_get_remaining_pulse Lib "8144.dll" Alias "_8144_get_remaining_pulse" (ByVal AxisNo As Short, ByRef RemainingPulse As Double) As Short
	Declare Function B_8144_set_remaining_pulse Lib "8144.dll" Alias "_8144_set_remaining_pulse" (ByVal AxisNo As Short, ByVal RemainingPulse As Integer) As Short

	''' <summary>
	''' The command value is read and written as a 32-bit Integer.
	''' </summary>
	Declare Function B_8144_enable_get_command Lib "8144.dll" Alias "_8144_enable_get_command" (ByVal AxisNo As Short, ByVal Enable As Short) As Short
	Declare Function B_8144_get_command Lib "8144.dll" Alias "_8144_get_command" (ByVal AxisNo As Short, ByRef Cmd As Integer) As Short
	Declare Function B_8144_set_command Lib "8144.dll" Alias "_8144_set_command" (ByVal AxisNo As Short, ByVal Cmd As Integer) As Short

	''' <summary>
	''' GPIO outputs are written and read back as a whole Integer word per card rather than as one
	''' call per line.
	''' </summary>
	Declare Function B_8144_set_gpio_output Lib "8144.dll" Alias "_8144_set_gpio_output" (ByVal card_id As Short, ByVal DoValueInBit As Integer) As Short
	Declare Function B_8144_get_gpio_output Lib "8144.dll" Alias "_8144_get_gpio_output" (ByVal card_id As Short, ByRef DoValueInBit As Integer) As Short
	Declare Function B_8144_get_gpio_input Lib "8144.dll" Alias "_8144_get_gpio_input" (ByVal card_id As Short, ByRef DiStatusInBit As Integer) As Short

	''' <summary>
	''' Each profile query takes the same inputs as the matching start-move call and returns six
	''' values through ByRef Doubles: start velocity, maximum velocity, acceleration, constant and
	''' deceleration times, and a magnitude.
	''' </summary>
	Declare Function B_8144_get_start_tr_move_profile Lib "8144.dll" Alias "_8144_get_start_tr_move_profile" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTconst As Double, ByRef pTdec As Double, ByRef pMagn As Double) As Short
	Declare Function B_8144_get_start_sr_move_profile Lib "8144.dll" Alias "_8144_get_start_sr_move_profile" (ByVal AxisNo As Short, ByVal Dist As Double, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pTconst As Double, ByRef pTdec As Double, ByRef pMagn As Double) As Short
	''' <summary>
	''' The tv and sv profile queries take no distance and return only four values, with no constant
	''' or deceleration time.
	''' </summary>
	Declare Function B_8144_get_tv_move_profile Lib "8144.dll" Alias "_8144_get_tv_move_profile" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pMagn As Double) As Short
	Declare Function B_8144_get_sv_move_profile Lib "8144.dll" Alias "_8144_get_sv_move_profile" (ByVal AxisNo As Short, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByRef pStrVel As Double, ByRef pMaxVel As Double, ByRef pTacc As Double, ByRef pMagn As Double) As Short
End Module
