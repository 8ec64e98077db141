' Declares, as one part of a Partial Windows Forms class, the controls and private state of a
' window whose controls hold per-axis motion settings: S- and T-curve acceleration and
' deceleration boxes, start velocity, two positions, a distance, a move delay, repeat-mode and
' curve choices, three pairs of logic radio buttons, and ActiveX chart and indicator controls.
' Every control is a WithEvents field, so handler methods can attach to it through Handles
' clauses. The shared default-instance fields and the per-thread counters are state held on the
' class for the class's methods. Nothing is initialized here, so each field starts as Nothing, 0
' or False until it is assigned.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices.Marshal
Imports System.Threading
Partial Friend Class fouraxisoperate58
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Declared Public, unlike the Friend controls, but the class itself is Friend, so this field
    ''' is still reachable only from inside this assembly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' An ActiveX-hosted control, so the form can only create it on a machine where the underlying
    ''' COM control is registered.
    ''' </summary>
    Friend WithEvents DChart1 As AxDBGRAPHLib.AxDChart
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each _1/_0 pair here and for B and C below, and likewise the ON/OFF and S/T pairs, forms a
    ''' two-way choice. Radio buttons clear each other automatically only when they share the same
    ''' parent container.
    ''' </summary>
    Friend WithEvents grp_SVON_logic_A_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_SVON_logic_A_0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_SVON_logic_B_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_SVON_logic_B_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _Frame5_0 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Comes from AxADUILib and is ActiveX-hosted like DChart1, so it carries the same COM
    ''' registration requirement.
    ''' </summary>
    Friend WithEvents DBoolean5 As AxADUILib.AxDBoolean
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Repeat_Mode_ON_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Repeat_Mode_OFF_3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_SVON_logic_C_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_SVON_logic_C_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Holds text only. Because Option Strict is Off, this text can be assigned straight to a
    ''' numeric variable without an explicit conversion. Text such as "abc" or an empty string then
    ''' fails at run time with an InvalidCastException rather than at compile time.
    ''' </summary>
    Friend WithEvents Move_Delay_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because this is a WithEvents field, assigning a different Button to it detaches any
    ''' Handles-bound handlers from the old button and attaches them to the new one. Setting it to
    ''' Nothing leaves the handlers with no source.
    ''' </summary>
    Friend WithEvents Next_Axis_3 As System.Windows.Forms.Button
    Friend WithEvents Next_Card_3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Vel_S_Curve_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Vel_T_Curve_3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents S_Deceleration_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents S_Acceleration_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Position3_1 As System.Windows.Forms.TextBox
    Friend WithEvents Position3_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Distance3 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents T_Deceleration_3 As System.Windows.Forms.TextBox
    Friend WithEvents T_Acceleration_3 As System.Windows.Forms.TextBox
    Friend WithEvents Start_Velocity_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents DBoolean9 As AxADUILib.AxDBoolean
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents DBoolean8 As AxADUILib.AxDBoolean
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
#End Region
#Region "Upgrade Support "
    ''' <summary>
    ''' Shared, so there is one slot for the whole application rather than one per form instance. It
    ''' stays Nothing until some code assigns it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As fouraxisoperate58
    ''' <summary>
    ''' Also shared across all instances and starts False. It is separate from the per-instance
    ''' m_IsInitializing declared below.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
#End Region
#Region "Declare Common Values"
#End Region
#Region "Declare Variable"
#End Region
#Region "Declare variable for four axies simulation"
    '四軸移動視窗

    Dim para_flag As Integer

#End Region

#Region "Multi thread "

    ''' <summary>
    ''' In VB.NET the trailing As Integer applies to every name in the list, so all four fields are
    ''' Integer, each starting at 0. The suffixes 0 to 3 give one field per index.
    ''' </summary>
    Dim Thread0_go, Thread1_go, Thread2_go, Thread3_go As Integer
    ''' <summary>
    ''' Same typing rule as the line above: four Integer fields, indexed 0 to 3 by their suffix,
    ''' each starting at 0.
    ''' </summary>
    Dim Thread0_plus, Thread1_plus, Thread2_plus, Thread3_plus As Integer
#End Region

    ''' <summary>
    ''' Per-instance flag that starts False. Each form object has its own copy, unlike the shared
    ''' initializing flag above.
    ''' </summary>
    Dim m_IsInitializing As Boolean

End Class
