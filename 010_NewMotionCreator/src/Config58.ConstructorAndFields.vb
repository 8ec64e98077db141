' Configuration dialog form that records a default instance in its constructor, disposes its
' components, and declares its buttons, group boxes, labels and radio buttons. It also declares a
' set of per-index setting arrays. The constructor stores the form in m_vb6FormDefInstance only
' when that field is still empty, and then builds the controls through InitializeComponent. The
' Integer and Double arrays each hold one value per index from 0 to 128 and start at zero.
Option Strict Off
Option Explicit On

Partial Friend Class Config58
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance is stored, so later forms never replace an already
        ' recorded default instance.
        If m_vb6FormDefInstance Is Nothing Then
            ' While m_InitializingDefInstance is set, the form under construction is taken as the
            ' default instance with no further check.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint can be Nothing, for example when the executing assembly has no entry
                ' method, and the resulting exception is swallowed so that construction still
                ' reaches InitializeComponent.
                Try
                    ' The form is recorded here only when its own type declares the assembly's
                    ' entry point, which makes it the startup form.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not on the finalizer
        ' path, where they may already have been collected.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the form's window handle and child controls are
        ' still released.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls when they are
    ''' assigned.
    ''' </summary>
    Public WithEvents Save_Config As System.Windows.Forms.Button
    Public WithEvents Close_Renamed As System.Windows.Forms.Button
    Public WithEvents _Frame3_2 As System.Windows.Forms.GroupBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3_5 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3_1 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame3_0 As System.Windows.Forms.GroupBox
    Public WithEvents Frame13 As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Configurate_Card_Label As System.Windows.Forms.Label
    Public WithEvents Configurate_Axis_Label As System.Windows.Forms.Label
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents _Label3_2 As System.Windows.Forms.Label
    Public WithEvents _Label3_3 As System.Windows.Forms.Label
    Public WithEvents _Label3_4 As System.Windows.Forms.Label
    Public WithEvents _Label3_5 As System.Windows.Forms.Label
    Public WithEvents _Label3_6 As System.Windows.Forms.Label
    Public WithEvents _Label3_7 As System.Windows.Forms.Label
    Public WithEvents _Label3_8 As System.Windows.Forms.Label
    Public WithEvents _Label3_9 As System.Windows.Forms.Label
    Public WithEvents _Label3_10 As System.Windows.Forms.Label
    Public WithEvents _Label3_11 As System.Windows.Forms.Label
    Public WithEvents _Label3_12 As System.Windows.Forms.Label
    Public WithEvents Frame14 As System.Windows.Forms.GroupBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Next_Card As System.Windows.Forms.Button
    Public WithEvents Next_Axis As System.Windows.Forms.Button
    Public WithEvents grp_alm_mode As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons inside the same GroupBox uncheck each other automatically, so each group holds
    ''' at most one checked option.
    ''' </summary>
    Public WithEvents grp_alm_mode_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_alm_mode_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_alm_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_alm_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_alm_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_inp_logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_enable As System.Windows.Forms.GroupBox
    Public WithEvents grp_inp_enable_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_inp_enable_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_LIMIT_Logic As System.Windows.Forms.GroupBox
    Public WithEvents grp_LIMIT_Logic_1 As System.Windows.Forms.RadioButton
    Public WithEvents grp_LIMIT_Logic_0 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode As System.Windows.Forms.GroupBox
    Public WithEvents grp_PLS_outmode_5 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_4 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_3 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_2 As System.Windows.Forms.RadioButton
    Public WithEvents grp_PLS_outmode_1 As System.Windows.Forms.RadioButton

    Dim bolInRWData As Boolean = False
    ''' <summary>
    ''' A bound of 128 in Visual Basic gives 129 elements, indices 0 to 128, so index 129 raises
    ''' IndexOutOfRangeException.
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
    Dim ERC_Pulse_Width(128) As Integer
    Dim erc_mode(128) As Integer


    Dim sd_logic(128) As Integer
    Dim sd_enable(128) As Integer
    Dim sd_mode(128) As Integer
    Dim sd_latch(128) As Integer
    Dim PLS_outmode(128) As Integer
    Dim Feedback_Src(128) As Integer

    Dim PLS_Iptmode(128) As Integer
    Dim PLS_logic(128) As Integer
    ''' <summary>
    ''' Unlike the neighbouring Integer arrays, this one holds Double values, so fractional values
    ''' can be stored.
    ''' </summary>
    Dim move_ratio(128) As Double
    Dim INT_enable(128) As Integer
    Dim int_factor(128) As Integer


    Dim Soft_Limit_enable(128) As Integer
    Dim Soft_Limit_mode(128) As Integer
    ''' <summary>
    ''' The limit values are Doubles while the enable and mode entries are Integers, so each index
    ''' pairs an integer flag with a fractional value.
    ''' </summary>
    Dim Soft_Limit_value_P(128) As Double
    Dim Soft_Limit_value_N(128) As Double
    Dim gpio_logic(128) As Integer

    Dim Limit_mode(128) As Integer
    Dim PLUS_Limit(128) As Double
    Dim NEG_Limit(128) As Double
    Dim FA_Speed(128) As Double
    Dim Speed_range(128) As Double
    Dim PIN23(128) As Integer

    ''' <summary>
    ''' This flag starts as False on every new instance.
    ''' </summary>
    Dim m_IsInitializing As Boolean = False

End Class
