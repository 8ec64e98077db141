' Declares the controls of a Windows Forms configuration window together with a set of parallel
' per-axis setting arrays held as class state. Option Strict Off lets code in this class use late
' binding and implicit narrowing conversions, such as storing a Double in an Integer element
' without CType. Each WithEvents control field can be wired to handlers through Handles clauses
' anywhere in the partial class. The settings are held in separate arrays with identical bounds
' rather than one record per axis. Any code that reads or writes one axis must therefore use the
' same index in every array.
Option Strict Off
Option Explicit On

Partial Friend Class Config54
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Typed as the interface, so any container implementation can be assigned; as a field it
    ''' starts as Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Frame9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents _Label1_0 As System.Windows.Forms.Label
    Friend WithEvents _Label1_1 As System.Windows.Forms.Label
    Friend WithEvents _Label1_2 As System.Windows.Forms.Label
    Friend WithEvents _Label1_3 As System.Windows.Forms.Label
    Friend WithEvents _Label1_4 As System.Windows.Forms.Label
    Friend WithEvents _Label1_5 As System.Windows.Forms.Label
    Friend WithEvents _Label1_6 As System.Windows.Forms.Label
    Friend WithEvents _Label1_7 As System.Windows.Forms.Label
    Friend WithEvents _Label1_8 As System.Windows.Forms.Label
    Friend WithEvents _Label1_9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so a handler can update these
    ''' labels and buttons directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Next_Card As System.Windows.Forms.Button
    Friend WithEvents Next_Axis As System.Windows.Forms.Button
    Friend WithEvents Save_Config As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Close_Renamed As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents IO_Config_1 As System.Windows.Forms.TabPage
    Friend WithEvents Frame13 As System.Windows.Forms.GroupBox
    Friend WithEvents _Frame3_5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons placed in the same GroupBox are mutually exclusive in WinForms, so a group of
    ''' seven buttons suffixed 0 to 6 yields at most one checked choice at a time.
    ''' </summary>
    Friend WithEvents grp_ERC_Pulse_Width As System.Windows.Forms.GroupBox
    Friend WithEvents grp_ERC_Pulse_Width_6 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_5 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_4 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_3 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_2 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_ERC_Pulse_Width_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Like the pulse-width group, these two buttons form a two-way choice only while they share
    ''' this GroupBox as their parent.
    ''' </summary>
    Friend WithEvents grp_erc_logic As System.Windows.Forms.GroupBox
    Friend WithEvents grp_erc_logic_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_logic_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_mode As System.Windows.Forms.GroupBox
    Friend WithEvents grp_erc_mode_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_mode_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_mode_2 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_erc_mode_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _Frame3_1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_inp_logic As System.Windows.Forms.GroupBox
    Friend WithEvents grp_inp_logic_0 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_inp_logic_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_inp_enable As System.Windows.Forms.GroupBox
    Friend WithEvents _Label3_0 As System.Windows.Forms.Label
    Friend WithEvents _Label3_1 As System.Windows.Forms.Label
    Friend WithEvents _Label3_2 As System.Windows.Forms.Label
    Friend WithEvents _Label3_3 As System.Windows.Forms.Label
    Friend WithEvents _Label3_4 As System.Windows.Forms.Label
    Friend WithEvents _Label3_5 As System.Windows.Forms.Label
    Friend WithEvents _Label3_6 As System.Windows.Forms.Label
    Friend WithEvents _Label3_7 As System.Windows.Forms.Label
    Friend WithEvents _Label3_8 As System.Windows.Forms.Label
    Friend WithEvents _Label3_9 As System.Windows.Forms.Label
    Friend WithEvents _Label3_10 As System.Windows.Forms.Label
    Friend WithEvents _Label3_11 As System.Windows.Forms.Label
    Friend WithEvents _Label3_12 As System.Windows.Forms.Label
    Friend WithEvents Frame14 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_PLS_logic As System.Windows.Forms.GroupBox
    Friend WithEvents grp_PLS_Iptmode As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A two-option radio group in the same pattern; moving a button to another container would let
    ''' both be checked at once.
    ''' </summary>
    Friend WithEvents grp_Feedback_Src As System.Windows.Forms.GroupBox
    Friend WithEvents grp_Feedback_Src_1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Feedback_Src_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grp_PLS_outmode As System.Windows.Forms.GroupBox
    Friend WithEvents grp_PLS_outmode_7 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_PLS_outmode_6 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_PLS_outmode_5 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_PLS_outmode_4 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_PLS_outmode_3 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_PLS_outmode_2 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_PLS_outmode_1 As System.Windows.Forms.RadioButton
#End Region

    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so this flag and every array below are visible
    ''' only inside Config54; a Boolean field starts False.
    ''' </summary>
    Dim bolInRWData As Boolean

    ''' <summary>
    ''' Per-axis settings, indexed by the global axis number (4 * card + slot), 129 entries as in
    ''' Config58.
    ''' </summary>
    Dim alm_logic(128) As Integer
    Dim alm_mode(128) As Integer
    Dim inp_logic(128) As Integer
    Dim inp_enable(128) As Integer
    Dim SVON_logic(128) As Integer
    Dim LIMIT_Logic(128) As Integer
    Dim org_logic(128) As Integer
    Dim ez_logic(128) As Integer
    Dim ez_count(128) As Integer
    Dim Home_mode(128) As Integer
    Dim ERC_Out(128) As Integer
    Dim ltc_logic(128) As Integer
    Dim ltc_src(128) As Integer
    Dim pcs_logic(128) As Integer
    Dim erc_logic(128) As Integer
    Dim erc_mode(128) As Integer
    Dim ERC_Pulse_Width(128) As Integer
    Dim sd_logic(128) As Integer
    Dim sd_enable(128) As Integer
    Dim sd_mode(128) As Integer
    Dim sd_latch(128) As Integer

    ''' <summary>
    ''' The pulse and feedback settings use the same 0 to 128 index as the input and ERC arrays
    ''' above, so one index reaches every setting of an axis.
    ''' </summary>
    Dim PLS_outmode(128) As Integer
    Dim Feedback_Src(128) As Integer
    Dim PLS_Iptmode(128) As Integer
    Dim PLS_logic(128) As Integer
    ''' <summary>
    ''' move_ratio is Double while its neighbours are Integer, so fractional ratios are kept as they
    ''' are. Under Option Strict Off, copying it into an Integer rounds silently to the nearest
    ''' whole number with ties to even: 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim move_ratio(128) As Double

    Dim INT_enable(128) As Integer
    Dim int_factor(128) As Integer

    Dim Soft_Limit_enable(128) As Integer
    Dim Soft_Limit_mode(128) As Integer
    ''' <summary>
    ''' The positive and negative soft-limit values sit in separate Double arrays, so each axis
    ''' holds its own pair at the same index.
    ''' </summary>
    Dim Soft_Limit_value_P(128) As Double
    Dim Soft_Limit_value_N(128) As Double

    Dim gpio_logic(128) As Integer
    Dim Limit_mode(128) As Integer

    ''' <summary>
    ''' As with every array here, a declared upper bound of 128 gives 129 slots numbered 0 to 128.
    ''' An index of 129 or a negative index throws IndexOutOfRangeException.
    ''' </summary>
    Dim PLUS_Limit(128) As Double
    Dim NEG_Limit(128) As Double
    Dim FA_Speed(128) As Double
    Dim Speed_range(128) As Double
    Dim PIN23(128) As Integer

    ''' <summary>
    ''' A single Integer rather than an array, so it holds one value for the whole form instead of
    ''' one per axis; it starts at 0.
    ''' </summary>
    Dim check1_flag As Integer

    ''' <summary>
    ''' A separate Boolean from bolInRWData, so the two flags can be set and cleared independently;
    ''' it also starts False.
    ''' </summary>
    Dim m_IsInitializing As Boolean
End Class
