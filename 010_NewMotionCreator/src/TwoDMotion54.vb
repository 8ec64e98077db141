Option Strict Off
Option Explicit On

Imports ADT8940A
Imports MPS8950
Imports System.Threading


Partial Friend Class TwoDMotion54
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents Frm_Command As System.Windows.Forms.GroupBox
    Public WithEvents C_Clear_Command As System.Windows.Forms.Button
    Public WithEvents T_CmdY As System.Windows.Forms.TextBox
    Public WithEvents T_CmdX As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Frm_Home As System.Windows.Forms.GroupBox
    Public WithEvents O_HY As System.Windows.Forms.RadioButton
    Public WithEvents O_HX As System.Windows.Forms.RadioButton
    Public WithEvents Home_Backward As System.Windows.Forms.Button
    Public WithEvents Home_Forward As System.Windows.Forms.Button
    Public WithEvents Frm_Current_Position As System.Windows.Forms.GroupBox

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on the Dispose path (True). On the finalizer path
        ' (False) they are skipped because they may already have been finalized.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' This runs on both paths, outside the If, so the base form always gets to release its
        ' window handle and own resources.
        MyBase.Dispose(Disposing)
    End Sub
#End Region

    ''' <summary>
    ''' This is shared by every instance of the form. It is assigned only from the constructor and
    ''' only while it is still Nothing, so the first qualifying instance keeps the slot.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As TwoDMotion54
    ''' <summary>
    ''' This is shared across instances. While it is True, the next instance constructed becomes the
    ''' default instance without the entry-point check.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ' These parameters are used to read PTP data from the form
    Public bolInRWData As Boolean = False
    ' ****************************************     Variable Declaration with Array    ***************************** ** /
    ' Method : Below Variable is developed to use as PTP cycle motion.

    ' Scope range variable
    Private RunSX As Boolean = False
    Private RunSY As Boolean = False
    Private RunSXO As Boolean = False
    Private RunSYO As Boolean = False


    Private posx_c As Double
    Private posy_c As Double
    ''' <summary>
    ''' Typed Object under Option Strict Off, so arithmetic and conversions on it are late-bound. A
    ''' value that cannot convert fails at run time, not at compile time.
    ''' </summary>
    Private varx As Object
    Private vary As Object
    ''' <summary>
    ''' Declared with upper bound 1, this holds two entries at indices 0 and 1. The same applies to
    ''' max and min below.
    ''' </summary>
    Private posarray(1) As Double
    Private max(1) As Double
    Private min(1) As Double


    ''' <summary>
    ''' Both card/axis pairs start at 0. Until one is changed, the first and second selections refer
    ''' to the same card and axis.
    ''' </summary>
    Private intChoiceCardNo1 As Integer = 0
    Private intChoiceAxisNo1 As Integer = 0
    Private intChoiceCardNo2 As Integer = 0
    Private intChoiceAxisNo2 As Integer = 0
    Private srtDIR As Integer = 0
    ' For Motion IO Dialog Variable:
    'UPGRADE_WARNING: Lower bound of array move_direction was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public move_direction(128) As Integer
    'UPGRADE_WARNING: Lower bound of array alm_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public alm_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array alm_mode was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public alm_mode(128) As Integer
    'UPGRADE_WARNING: Lower bound of array inp_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public inp_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array inp_enable was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public inp_enable(128) As Integer
    'UPGRADE_WARNING: Lower bound of array SVON_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public SVON_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array LIMIT_Logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public LIMIT_Logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array org_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public org_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array ez_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public ez_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array ez_count was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public ez_count(128) As Integer
    'UPGRADE_WARNING: Lower bound of array Home_mode was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Home_mode(128) As Integer
    'UPGRADE_WARNING: Lower bound of array ERC_Out was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public ERC_Out(128) As Integer
    'UPGRADE_WARNING: Lower bound of array ltc_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public ltc_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array ltc_src was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public ltc_src(128) As Integer
    'UPGRADE_WARNING: Lower bound of array pcs_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public pcs_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array erc_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public erc_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array ERC_Pulse_Width was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public ERC_Pulse_Width(128) As Integer
    'UPGRADE_WARNING: Lower bound of array erc_mode was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public erc_mode(128) As Integer
    'UPGRADE_WARNING: Lower bound of array sd_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public sd_logic(128) As Integer
    'UPGRADE_WARNING: Lower bound of array sd_enable was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public sd_enable(128) As Integer
    'UPGRADE_WARNING: Lower bound of array sd_mode was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public sd_mode(128) As Integer
    'UPGRADE_WARNING: Lower bound of array sd_latch was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public sd_latch(128) As Integer
    'UPGRADE_WARNING: Lower bound of array PLS_outmode was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public PLS_outmode(128) As Integer
    'UPGRADE_WARNING: Lower bound of array Feedback_Src was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Feedback_Src(128) As Integer
    'UPGRADE_WARNING: Lower bound of array PLS_Iptmode was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public PLS_Iptmode(128) As Integer
    'UPGRADE_WARNING: Lower bound of array PLS_logic was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public PLS_logic(128) As Integer
    ' Soft Limit & Motion Parameters Array
    'UPGRADE_WARNING: Lower bound of array move_ratio was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public move_ratio(128) As Double
    'UPGRADE_WARNING: Lower bound of array INT_enable was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public INT_enable(128) As Integer
    'UPGRADE_WARNING: Lower bound of array int_factor was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public int_factor(128) As Integer
    'UPGRADE_WARNING: Lower bound of array Soft_Limit_enable was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Soft_Limit_enable(128) As Integer
    'UPGRADE_WARNING: Lower bound of array Soft_Limit_mode was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Soft_Limit_mode(128) As Integer
    'UPGRADE_WARNING: Lower bound of array Limit_mode was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Private Limit_mode(128) As Integer
    'UPGRADE_WARNING: Lower bound of array PLUS_Limit was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public PLUS_Limit(128) As Double
    'UPGRADE_WARNING: Lower bound of array NEG_Limit was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public NEG_Limit(128) As Double
    'UPGRADE_WARNING: Lower bound of array FA_Speed was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public FA_Speed(128) As Double
    'UPGRADE_WARNING: Lower bound of array Speed_range was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Speed_range(128) As Double
    'UPGRADE_WARNING: Lower bound of array Single_axis_move_profile was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Single_axis_move_profile(128) As Integer
    ' Two Axis Circular Move Parameters Array
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_end_pos1 was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_end_pos1(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_end_pos2 was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_end_pos2(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_center_pos1 was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_center_pos1(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_center_pos2 was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_center_pos2(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_speed_min was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_speed_min(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_speed_max was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_speed_max(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_time_acc was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_time_acc(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_time_dec was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_time_dec(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_s_vsacc was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_s_vsacc(16) As Double
    'UPGRADE_WARNING: Lower bound of array Two_axis_circular_move_s_vsdec was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Public Two_axis_circular_move_s_vsdec(16) As Double

    Private para_flag As Integer
    Private timer1go As Boolean = False


    Private in_move As Integer

    'UPGRADE_WARNING: Lower bound of array velcityarray was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Private velcityarray(1) As Double
    'UPGRADE_WARNING: Lower bound of array PPdataX was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Private PPdataX(255) As Double
    'UPGRADE_WARNING: Lower bound of array PPdataY was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-95BB-476D-8935-EA8552BD7274"'
    Private PPdataY(255) As Double

    ''' <summary>
    ''' PPdataX and PPdataY are declared with upper bound 255, so they hold 256 entries at indices 0
    ''' to 255. Any index taken from this counter must stay within that range or the array access
    ''' throws.
    ''' </summary>
    Private PPdataCount As Integer = 0
    Private bolcenter As Boolean = False
    Private bolcenter2 As Boolean = False
    Private RunPPdataCount As Integer = 0

    Private Page As Integer

    ''' <summary>
    ''' XRatio is typed Object while YRatio is Double. Expressions that mix the two are late-bound
    ''' and resolved at run time.
    ''' </summary>
    Private XRatio As Object
    Private YRatio As Double
    Private RoomFactor As Integer






    ''' <summary>
    ''' Typed Object, so any member used on it is resolved at run time under Option Strict Off.
    ''' </summary>
    Private StopButton As Object
    Private RunButton As Boolean

    ''' <summary>
    ''' StartX is Object and StartY is Double. Code that treats them as a pair goes through a
    ''' late-bound conversion on the X side only.
    ''' </summary>
    Private StartX As Object
    Private StartY As Double



    Private HomeSel As Integer

    Public Total_Card As Integer

    Public Jog As Integer
    Public hJogThread As Integer
    Public hInterThread As Integer
    Public hThreadID As Integer
    Public iThreadID As Integer
    Public ThreadID As Integer
    ' UpdatePosition
    Public CurPosX As Double
    Public CurPosY As Double
    Public StepSize As Double
    Public OpMode As Integer
    ''' <summary>
    ''' CmdX is Object while CmdY is Double. Reading or assigning CmdX converts at run time, and
    ''' text that is not numeric raises an exception at that point.
    ''' </summary>
    Public CmdX As Object
    Public CmdY As Double
    Public InterStart As Boolean
    Public JogStart As Boolean
    Public JogType As Integer

    Public MaxSpeedLimit As Double


    ''' <summary>
    ''' A Thread object can be started only once. A second Start on this same field throws
    ''' ThreadStateException, so running the interpolation again after it finishes needs a new
    ''' Thread. The thread is foreground by default and keeps the process alive after the form
    ''' closes until it returns.
    ''' </summary>
    Private Thread_InterThread32 As New System.Threading.Thread(AddressOf InterThread32)
    ''' <summary>
    ''' The same single-start rule applies here. Code running on this thread is off the UI thread,
    ''' so any access to the form's controls must go through Invoke or BeginInvoke.
    ''' </summary>
    Private Thread_JogThread32 As New System.Threading.Thread(AddressOf JogThread32)

    Private m_IsInitializing As Boolean = False



    ' Method: - Program Start Function
    Public Sub New()
        ' This must be the first statement. Field initializers, including the two Thread objects
        ' above, run right after it and before the default-instance check.
        MyBase.New()
        ' Only the first instance that qualifies becomes the default instance. Once the slot is
        ' set, later instances leave it unchanged.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                ' While the initializing flag is set, this instance is taken as the default even
                ' if it is not the start-up form.
                m_vb6FormDefInstance = Me
            Else
                ' The empty Catch means any failure in the check below leaves the default instance
                ' unset, and construction continues normally.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

End Class
