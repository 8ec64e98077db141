' Declares the controls of a Windows Forms window and the state it holds: labels, buttons, group
' boxes, radio buttons and text boxes, plus arrays of driver, motion and interrupt settings, four
' card and axis selections, and thread and flag fields. Each array is declared without bounds, so
' it holds Nothing until it is given a size with ReDim or assigned. Numeric and Boolean fields
' start at their defaults of 0 or False. The two Shared fields belong to the class as a whole,
' while all other fields belong to each form instance.
Partial Friend Class fouraxisoperate64
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Declared Public while the other controls are Friend, but since the class itself is Friend it
	''' is still reachable only within this assembly.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets methods of this class attach to each control's events through Handles
	''' clauses, and assigning a new control to a field moves those handlers to it.
	''' </summary>
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	''' <summary>
	''' If these two radio buttons share a container, checking one clears the other.
	''' </summary>
	Friend WithEvents grp_SVON_logic_A_1 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_SVON_logic_A_0 As System.Windows.Forms.RadioButton
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents Label44 As System.Windows.Forms.Label
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents Label47 As System.Windows.Forms.Label
	Friend WithEvents Label48 As System.Windows.Forms.Label
	Friend WithEvents Label49 As System.Windows.Forms.Label
	Friend WithEvents Label50 As System.Windows.Forms.Label
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents Label54 As System.Windows.Forms.Label
	Friend WithEvents Label55 As System.Windows.Forms.Label
	Friend WithEvents Label56 As System.Windows.Forms.Label
	Friend WithEvents Label57 As System.Windows.Forms.Label
	Friend WithEvents Label58 As System.Windows.Forms.Label
	Friend WithEvents Label59 As System.Windows.Forms.Label
	Friend WithEvents Label60 As System.Windows.Forms.Label
	''' <summary>
	''' These text boxes hold strings, so any value typed into them must be converted to a number
	''' before it can be used as one.
	''' </summary>
	Friend WithEvents Move_Delay_3 As System.Windows.Forms.TextBox
	Friend WithEvents T_Deceleration_3 As System.Windows.Forms.TextBox
	Friend WithEvents T_Acceleration_3 As System.Windows.Forms.TextBox
	Friend WithEvents Maximum_Velocity_3 As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents Label61 As System.Windows.Forms.Label
	Friend WithEvents Label62 As System.Windows.Forms.Label
	Friend WithEvents Label63 As System.Windows.Forms.Label
	Friend WithEvents Label64 As System.Windows.Forms.Label
	Friend WithEvents Label65 As System.Windows.Forms.Label
	Friend WithEvents Label66 As System.Windows.Forms.Label
	Friend WithEvents Label67 As System.Windows.Forms.Label
#End Region 
#Region "Upgrade Support "
	''' <summary>
	''' Shared, so a single value exists for the whole class no matter how many forms are created.
	''' </summary>
	Private Shared m_vb6FormDefInstance As fouraxisoperate64
	''' <summary>
	''' Starts as False; being Shared, it is one flag for the class rather than one per form.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
#End Region 
	
	' For Pulser

	' For Operation Mode
	' System flag
	Public hEvent() As Integer
	''' <summary>
	''' Indexing any of these unsized arrays before it is allocated throws a NullReferenceException,
	''' and an index past its upper bound throws IndexOutOfRangeException.
	''' </summary>
	Public Int_count() As Integer
	Public Event_int_factor() As Integer
	Public Error_int_factor() As Integer


	' Parameters of motor driver
	Public alm_logic() As Short
	''' <summary>
	''' Short elements are 16-bit, so assigning a value outside -32768 to 32767 fails with an
	''' OverflowException under checked conversion.
	''' </summary>
	Public alm_mode() As Short
	Public inp_logic() As Short
	Public inp_enable() As Short
	Public SVON_logic() As Short
	Public el_mode() As Short
	Public org_logic() As Short
	Public ez_logic() As Short
	Public ez_count() As Short
	Public home_move_mode() As Short
	Public ERC_output() As Short
	Public ltc_logic() As Short
	Public erc_logic() As Short
	Public ERC_time() As Short

	' Parameters of motor 
	Public sd_logic() As Short
	Public sd_enable() As Short
	Public sd_mode() As Short
	Public sd_latch() As Short
	Public Pulse_output_mode() As Short
	Public Pulse_input_source() As Short
	Public Pulse_input_mode() As Short
	Public Pulse_input_logic() As Short
	''' <summary>
	''' Double, unlike the Short settings around it, so it can hold fractional values.
	''' </summary>
	Public move_ratio() As Double
	Public INT_enable() As Short
	Public int_factor() As Integer
	''' <summary>
	''' The enable and mode entries are Integer while the two limit values are Double, so limits can
	''' be fractional.
	''' </summary>
	Public Soft_Limit_enable() As Integer
	Public Soft_Limit_mode() As Integer
	Public Soft_Limit_value_P() As Double
	Public Soft_Limit_value_N() As Double
	Public Speed_range() As Double

	' Single Axis Move
	Public Fix_speed_flag() As Integer
	''' <summary>
	''' These arrays are independent, and nothing in their declarations keeps their lengths equal.
	''' </summary>
	Public Single_axis_move_mode() As Integer
	Public Single_axis_move_repeat_mode() As Integer

	' Manual Pulser Move
	Public Manual_Pulser_move_input_mode() As Integer
	''' <summary>
	''' Declared without bounds like the others, so it stays Nothing until it is sized.
	''' </summary>
	Public Manual_Pulser_move_input_inverse() As Integer

	' Two axis linear move
	Public Two_axis_linear_axis_select() As Integer
	''' <summary>
	''' The linear and circular settings below are separate arrays, each sized on its own.
	''' </summary>
	Public Two_axis_linear_move_profile() As Integer
	Public Two_axis_linear_move_mode() As Integer
	Public Two_axis_linear_move_position1() As Double
	Public Two_axis_linear_move_position2() As Double
	Public Two_axis_linear_move_speed_min() As Double
	Public Two_axis_linear_move_speed_max() As Double
	Public Two_axis_linear_move_time_acc() As Double
	Public Two_axis_linear_move_time_dec() As Double
	Public Two_axis_linear_move_s_vsacc() As Double
	Public Two_axis_linear_move_s_vsdec() As Double

	' Two axis circular move
	Public Two_axis_circular_axis_select() As Integer
	''' <summary>
	''' Parallel settings for circular moves, where end and center positions each take two Double
	''' arrays.
	''' </summary>
	Public Two_axis_circular_move_profile() As Integer
	Public Two_axis_circular_move_mode() As Integer
	Public Two_axis_circular_move_direction() As Integer
	Public Two_axis_circular_move_end_pos1() As Double
	Public Two_axis_circular_move_end_pos2() As Double
	Public Two_axis_circular_move_center_pos1() As Double
	Public Two_axis_circular_move_center_pos2() As Double
	Public Two_axis_circular_move_speed_min() As Double
	Public Two_axis_circular_move_speed_max() As Double
	Public Two_axis_circular_move_time_acc() As Double
	Public Two_axis_circular_move_time_dec() As Double
	Public Two_axis_circular_move_s_vsacc() As Double
	Public Two_axis_circular_move_s_vsdec() As Double


	''' <summary>
	''' In VB.NET both names on each of these lines are Integer, and Dim at class level makes them
	''' Private; all eight start at 0.
	''' </summary>
	Dim intChoiceCardNo1, intChoiceAxisNo1 As Integer
	Dim intChoiceCardNo2, intChoiceAxisNo2 As Integer
	Dim intChoiceCardNo3, intChoiceAxisNo3 As Integer
	Dim intChoiceCardNo4, intChoiceAxisNo4 As Integer
	
	
	'***************************************
	'For using Timer to refresh position and speed
	Dim para_flag As Integer
	''' <summary>
	''' Starts as False.
	''' </summary>
	Dim timer1go As Boolean
	''' <summary>
	''' The name is spelled as it stands; the array is Nothing until it is allocated.
	''' </summary>
	Dim velcityarray() As Double
	''' <summary>
	''' Each Thread field is Nothing until a thread object is assigned to it, so calling Start or
	''' Join on it before then throws.
	''' </summary>
	Dim Thread_0 As System.Threading.Thread
	Dim Thread_1 As System.Threading.Thread
	Dim Thread_2 As System.Threading.Thread
	Dim Thread_3 As System.Threading.Thread
	
	''' <summary>
	''' Only Thread0, Thread1 and Thread3 have go and plus counters here; Thread_2 has neither.
	''' </summary>
	Dim Thread0_go As Integer
	Dim Thread1_go As Integer
	Dim Thread3_go As Integer
	
	
	Dim Thread0_plus As Integer
	Dim Thread1_plus As Integer
	Dim Thread3_plus As Integer
	
	''' <summary>
	''' An instance field, separate from the Shared m_InitializingDefInstance flag; it starts as
	''' False.
	''' </summary>
	Private m_IsInitializing As Boolean
End Class
