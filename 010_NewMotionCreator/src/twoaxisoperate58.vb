' Declares part of a Windows Forms dialog that works with two axes at once, each chosen by a card
' number and axis number pair. The constructor records the first suitable instance in a shared
' default-instance field and then builds the controls, and Dispose releases the designer component
' container. The control fields are declared WithEvents, so handler methods elsewhere in the class
' can attach to them through Handles clauses. The other fields hold per-axis settings in arrays
' indexed 0 to 128, two-slot arrays for the two selected axes, and two worker threads bound to
' Thread_repeat_mode_0 and Thread_repeat_mode_1, each with its own integer fields.
Partial Friend Class twoaxisoperate58
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance becomes the default. Once the shared field is set,
        ' later instances skip this block entirely.
        If m_vb6FormDefInstance Is Nothing Then
            ' When the shared initializing flag is True, the instance under construction becomes
            ' the default with no entry-point check.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Assembly.EntryPoint is Nothing for an assembly with no entry point, so this
                ' lookup can throw. The empty Catch treats any failure as "not the start-up form"
                ' and leaves the default unset.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True for an explicit Dispose call and False from finalization. The
        ' component container is released only in the first case, because during finalization
        ' other managed objects may already have been finalized.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Base cleanup runs on both paths, after the container has been handled.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets a Handles clause in the class attach the Tick handler. Assigning a different
    ''' timer to this field moves that handler to the new object.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Command_Position_1 As System.Windows.Forms.TextBox
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents cmd_GO_DOWN_1 As System.Windows.Forms.Button
    Public WithEvents cmd_STOP_1 As System.Windows.Forms.Button
    Public WithEvents cmd_GO_UP_1 As System.Windows.Forms.Button
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents Command_Position_2 As System.Windows.Forms.TextBox
    Friend WithEvents Frame12 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_GO_UP_2 As System.Windows.Forms.Button
    Friend WithEvents cmd_GO_DOWN_2 As System.Windows.Forms.Button
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents Line2 As System.Windows.Forms.Label
    Friend WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbo_Operation_Mode_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents _Label25_0 As System.Windows.Forms.Label
    Friend WithEvents Accel_Label As System.Windows.Forms.Label
    Friend WithEvents Decel_Label As System.Windows.Forms.Label
    Friend WithEvents Frame8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents cbo_Operation_Mode_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Frame11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents _Label25_2 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents DBoolean2 As System.Windows.Forms.PictureBox
    Friend WithEvents DBoolean3 As System.Windows.Forms.PictureBox
    Friend WithEvents Close_Renamed As System.Windows.Forms.Button
    Friend WithEvents Save_Config As System.Windows.Forms.Button
    Friend WithEvents btnClearPlots As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtMostat1 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtMostat2 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' This field is shared across all instances and holds the one instance treated as the form's
    ''' default. The constructor assigns it only while it is Nothing.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As twoaxisoperate58
    ''' <summary>
    ''' When True, the constructor adopts the instance being built as the default and skips the
    ''' entry-point comparison.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' VB array declarations give the upper bound, so each (128) array has 129 slots, indices 0
    ''' through 128.
    ''' </summary>
    Dim move_direction(128) As Integer
    ''' <summary>
    ''' Starts False for every new form instance.
    ''' </summary>
    Dim bolInRWData As Boolean = False
    ''' <summary>
    ''' All these arrays share the 0 to 128 index range, so one index value can address the same
    ''' axis across every setting array.
    ''' </summary>
    Dim alm_logic(128), alm_mode(128), inp_logic(128), inp_enable(128), SVON_logic(128) As Integer
    Dim LIMIT_Logic(128), org_logic(128), ez_logic(128), ez_count(128), Home_mode(128) As Integer
    Dim ERC_Out(128), ltc_logic(128), ltc_src(128), pcs_logic(128), erc_logic(128) As Integer
    Dim ERC_Pulse_Width(128), erc_mode(128) As Integer
    Dim sd_logic(128), sd_enable(128), sd_mode(128), sd_latch(128) As Integer
    Dim PLS_outmode(128), Feedback_Src(128), PLS_Iptmode(128), PLS_logic(128) As Integer
    ''' <summary>
    ''' Unlike the integer setting arrays, these hold Double values and start at 0.0.
    ''' </summary>
    Dim move_ratio(128) As Double
    Dim INT_enable(128), int_factor(128) As Integer
    Dim Soft_Limit_enable(128), Soft_Limit_mode(128) As Integer
    Dim Soft_Limit_value_P(128), Soft_Limit_value_N(128) As Double
    Dim Limit_mode(128) As Integer
    Dim PLUS_Limit(128), NEG_Limit(128) As Double
    Dim FA_Speed(128) As Double
    Dim Speed_range(128) As Double
    Dim Fix_speed_flag(128) As Integer
    Dim Single_axis_move_profile(128), Single_axis_move_mode(128), Single_axis_move_repeat_mode(128) As Integer
    Dim Single_axis_move_position_abs1(128), Single_axis_move_position_abs2(128), Single_axis_move_position_rel(128) As Double
    Dim Single_axis_move_speed_min(128), Single_axis_move_speed_max(128) As Double
    Dim Single_axis_move_time_acc(128), Single_axis_move_time_dec(128), Single_axis_move_s_vsacc(128), Single_axis_move_s_vsdec(128) As Double
    Dim Single_axis_move_delay(128) As Double
    ''' <summary>
    ''' The ...1 and ...2 pairs describe two separate card/axis selections. Both start at card 0,
    ''' axis 0.
    ''' </summary>
    Dim intChoiceCardNo1 As Integer = 0
    Dim intChoiceAxisNo1 As Integer = 0
    Dim intChoiceCardNo2 As Integer = 0
    Dim intChoiceAxisNo2 As Integer = 0
    ''' <summary>
    ''' Has no initializer, so it starts at 0.
    ''' </summary>
    Dim para_flag As Integer
    Dim timer1go As Boolean = False
    ''' <summary>
    ''' in_move, velcityarray, intChoiceAxisNoa and intSelectedIndexa each declare upper bound 1, so
    ''' each has exactly two slots, indices 0 and 1.
    ''' </summary>
    Dim in_move(1) As Integer
    Dim velcityarray(1) As Double
    Dim intChoiceAxisNoa(1), intSelectedIndexa(1) As Integer
    ''' <summary>
    ''' Both threads are constructed along with each form instance but are not started here. A
    ''' System.Threading.Thread can be started only once, so running the routine again after it
    ''' finishes requires a new Thread object.
    ''' </summary>
    Dim Thread_0 As New System.Threading.Thread(AddressOf Thread_repeat_mode_0)
    Dim Thread_1 As New System.Threading.Thread(AddressOf Thread_repeat_mode_1)
    ''' <summary>
    ''' These per-thread integer fields have no initializer and start at 0.
    ''' </summary>
    Dim Thread0_go As Integer
    Dim Thread1_go As Integer
    Dim Thread0_plus As Integer
    Dim Thread1_plus As Integer
    ''' <summary>
    ''' Starts False. It belongs to each instance, unlike the shared m_InitializingDefInstance.
    ''' </summary>
    Dim m_IsInitializing As Boolean = False
End Class
