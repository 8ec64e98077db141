Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.math
Imports System.Threading

Partial Friend Class fouraxisoperate54
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Each control is declared WithEvents, so any handler with a Handles clause for it is moved
	''' onto whatever control the field holds: assigning a new control detaches the handlers from
	''' the old one and attaches them to the new one, and setting the field to Nothing leaves that
	''' event unhandled.
	''' </summary>
	Friend WithEvents Label110 As System.Windows.Forms.Label
	Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
	''' <summary>
	''' The controls are grouped by suffixes _1 through _4, each with a position TextBox, a velocity
	''' TextBox and a stop Button, so a change to one group usually has to be repeated in the other
	''' three.
	''' </summary>
	Friend WithEvents Command_Position_4 As System.Windows.Forms.TextBox
	Friend WithEvents Label107 As System.Windows.Forms.Label
	Friend WithEvents Label108 As System.Windows.Forms.Label
	''' <summary>
	''' A TextBox holds only text, so code that reads a velocity or position from it must convert
	''' the string and deal with empty or non-numeric input itself.
	''' </summary>
	Friend WithEvents Show_Vel_4 As System.Windows.Forms.TextBox
	''' <summary>
	''' Button Click events are raised on the UI thread, so a stop handler runs only after whatever
	''' that thread is already doing has returned.
	''' </summary>
	Friend WithEvents cmd_STOP_4 As System.Windows.Forms.Button
	Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents Command_Position_3 As System.Windows.Forms.TextBox
	Friend WithEvents Label105 As System.Windows.Forms.Label
	Friend WithEvents Label106 As System.Windows.Forms.Label
	Friend WithEvents Show_Vel_3 As System.Windows.Forms.TextBox
	Friend WithEvents cmd_STOP_3 As System.Windows.Forms.Button
	Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
	Friend WithEvents Label101 As System.Windows.Forms.Label
	Friend WithEvents Label102 As System.Windows.Forms.Label
	Friend WithEvents Show_Vel_1 As System.Windows.Forms.TextBox
	Friend WithEvents Command_Position_1 As System.Windows.Forms.TextBox
	Friend WithEvents cmd_STOP_1 As System.Windows.Forms.Button
	Friend WithEvents Line2 As System.Windows.Forms.Label
	Friend WithEvents Line1 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label103 As System.Windows.Forms.Label
	Friend WithEvents Label104 As System.Windows.Forms.Label
	Friend WithEvents Show_Vel_2 As System.Windows.Forms.TextBox
	Friend WithEvents Command_Position_2 As System.Windows.Forms.TextBox
	Friend WithEvents cmd_STOP_2 As System.Windows.Forms.Button
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents Label54 As System.Windows.Forms.Label
	Friend WithEvents Label55 As System.Windows.Forms.Label
	Friend WithEvents Label56 As System.Windows.Forms.Label
	Friend WithEvents Label57 As System.Windows.Forms.Label
	Friend WithEvents Label58 As System.Windows.Forms.Label
	Friend WithEvents Label59 As System.Windows.Forms.Label
	''' <summary>
	''' The Ax prefix marks a Windows Forms wrapper around an ActiveX control, so this field needs
	''' the COM control to be registered on the machine before the form can be built.
	''' </summary>
	Friend WithEvents DBoolean9 As AxADUILib.AxDBoolean
	Friend WithEvents Label60 As System.Windows.Forms.Label
	Friend WithEvents Label61 As System.Windows.Forms.Label
	Friend WithEvents Label62 As System.Windows.Forms.Label
	Friend WithEvents Label63 As System.Windows.Forms.Label
	Friend WithEvents Label64 As System.Windows.Forms.Label
	Friend WithEvents Label65 As System.Windows.Forms.Label
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	''' <summary>
	''' RadioButtons that share a parent container uncheck each other automatically, so for a pair
	''' like this one, reading one Checked value is enough to know both.
	''' </summary>
	Friend WithEvents Repeat_Mode_ON_3 As System.Windows.Forms.RadioButton
	Friend WithEvents Repeat_Mode_OFF_3 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents grp_SVON_logic_C_1 As System.Windows.Forms.RadioButton
	Friend WithEvents grp_SVON_logic_C_0 As System.Windows.Forms.RadioButton
	''' <summary>
	''' The move delay arrives as text, the same as the other TextBox inputs, and has to be parsed
	''' before it can be used as a number.
	''' </summary>
	Friend WithEvents Move_Delay_3 As System.Windows.Forms.TextBox
	Friend WithEvents Label66 As System.Windows.Forms.Label
	Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
	Friend WithEvents Vel_S_Curve_3 As System.Windows.Forms.RadioButton
	Friend WithEvents Vel_T_Curve_3 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
	''' <summary>
	''' Only the deceleration box for suffix 3 is declared among these fields.
	''' </summary>
	Friend WithEvents S_Deceleration_3 As System.Windows.Forms.TextBox

	''' <summary>
	''' This field is Shared, so every instance of the form class sees one value.
	''' </summary>
	Private Shared m_vb6FormDefInstance As fouraxisoperate54
	''' <summary>
	''' As a Shared Boolean, this field starts False and is shared by every instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	
	'Current setting.
	
	'Configuration setting
	
    Dim para_flag As Integer
	
    ''' <summary>
    ''' These Integer flags are read and written from more than one thread. A single Integer write
    ''' is atomic and never tears. A worker loop is only guaranteed to see a new value when the
    ''' access goes through Volatile, Interlocked or a lock.
    ''' </summary>
    Dim Thread0_go As Integer
    ''' <summary>
    ''' Each Thread0 to Thread3 _go field pairs with the _plus field of the same number, and all of
    ''' them start at 0 when the form is constructed.
    ''' </summary>
    Dim Thread1_go As Integer
    Dim Thread2_go As Integer
    Dim Thread3_go As Integer
    ''' <summary>
    ''' Because these are instance fields, a second instance of the form gets its own set of flags,
    ''' separate from the Shared default-instance fields above.
    ''' </summary>
    Dim Thread0_plus As Integer
    Dim Thread1_plus As Integer
    Dim Thread2_plus As Integer
    Dim Thread3_plus As Integer

End Class
